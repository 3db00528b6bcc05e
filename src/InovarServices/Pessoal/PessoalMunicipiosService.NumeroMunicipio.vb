Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalMunicipiosService

        ''' <summary>The municipality numbers of the staff of the list that have one, by staff key (PE010).</summary>
        Public Function GetListaPessoalComNumeroMunicipio(LPK As List(Of Integer)) As Dictionary(Of Integer, String)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, NumeroFuncionarioMunicipio FROM Pessoal WHERE COALESCE(NumeroFuncionarioMunicipio, '') <> '' AND PK_Pessoal IN (" & Lista(LPK) & ")").
                Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) CStr(r(1)))
        End Function

    End Class

End Namespace

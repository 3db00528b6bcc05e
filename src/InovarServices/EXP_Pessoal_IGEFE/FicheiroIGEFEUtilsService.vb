Imports InovarMais.Core

Namespace Global.InovarServices.EXP_Pessoal_IGEFE

    Public Class FicheiroIGEFEUtilsService

        ''' <summary>(folder, zip name, version): the zip is IGEFE_&lt;code&gt;_&lt;yyyyMM&gt;.zip under FICHEIROS_IGEFE of the web folder.</summary>
        Public Function GetCaminho_NomeZip_VersaoSoftware_IGEFE(CaminhoWeb As String, Mes As Integer, Ano As Integer, CodigoEscola As String, Versao As String) As Tuple(Of String, String, String)
            Return Tuple.Create(IO.Path.Combine(CaminhoWeb, "FICHEIROS_IGEFE"), "IGEFE_" & CodigoEscola & "_" & Ano & Mes.ToString("00") & ".zip", Versao)
        End Function

        ''' <summary>The bond codes (Me_Acesso) whose staff IGEFE pays: all the table's codes.</summary>
        Public Function GetCodVinculosIGEFE(Ano As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_Me_Acesso FROM Me_Acesso ORDER BY Pk_Me_Acesso").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        End Function

    End Class

End Namespace

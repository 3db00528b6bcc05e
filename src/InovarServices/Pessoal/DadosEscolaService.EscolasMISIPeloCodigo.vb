Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The school's own record and its MISI registry entries.</summary>
    Partial Public Class DadosEscolaService

        ''' <summary>
        ''' A mainland school of the MISI registry (Misi.EscolasMISI) by its code: {MISI id, name,
        ''' teaching type}; {"0", "", "0"} when the code is unknown.
        ''' </summary>
        Public Function DaDadosEscolaPeloCodigo(codigo As String) As List(Of String)
            Return DaDadosEscolaMISI(Trim(codigo), False)
        End Function

        ''' <summary>The same for a school of the Azores registry.</summary>
        Public Function DaDadosEscolaAcoresPeloCodigo(codigo As Integer) As List(Of String)
            Return DaDadosEscolaMISI(CStr(codigo), True)
        End Function

        Private Function DaDadosEscolaMISI(codigo As String, acores As Boolean) As List(Of String)
            Dim dt = SQL.Q(SQL.BdItem.Misi, "SELECT Pk_EscolaMISI, Nome, TipoEnsino FROM EscolasMISI WHERE Codigo = @c AND Acores = @a LIMIT 1",
                           SQL.Parameter("c", codigo), SQL.Parameter("a", acores))
            If dt.Rows.Count = 0 Then Return New List(Of String) From {"0", "", "0"}
            Dim r = dt.Rows(0)
            Return New List(Of String) From {CStr(r(0)), If(IsDBNull(r(1)), "", CStr(r(1))), If(IsDBNull(r(2)), "0", CStr(r(2)))}
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The staff with a tax number whose name starts with the text, by name (the documents' recipient picker).</summary>
        Public Function DaListaPessoalFiltroLetra(inicio As String) As List(Of DALDTOs.DTOListaPessoal)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome, NumContribuinte FROM Pessoal WHERE Nome LIKE CONCAT(@n, '%') AND IFNULL(NumContribuinte, '') <> '' ORDER BY Nome",
                         SQL.Parameter("n", inicio)).Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOListaPessoal With {
                             .PK_Pessoal = CInt(r(0)), .Nome = CStr(r(1)), .NIF_Funcionario = CStr(r(2))}).ToList()
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The staff whose name holds the text (any case or accent), only those still in service when ativos, by name.</summary>
        Public Function DaListaPessoalFiltroNome(nome As String, ativos As Boolean) As List(Of DALDTOs.DTOProcuraPessoal)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(Numproc, 0), IFNULL(Nome, ''), IFNULL(Docente, '') FROM Pessoal WHERE Nome LIKE CONCAT('%', @n, '%') " &
                         "AND (@a = 0 OR Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao > NOW()) ORDER BY Nome", SQL.Parameter("n", Trim(nome)), SQL.Parameter("a", ativos)).Rows.Cast(Of DataRow).
                Select(Function(r) New DALDTOs.DTOProcuraPessoal(CInt(r(0)), CInt(r(1)), CInt(r(1)) & " - " & CStr(r(2)), CStr(r(2)), CStr(r(3)))).ToList()
        End Function

    End Class

End Namespace

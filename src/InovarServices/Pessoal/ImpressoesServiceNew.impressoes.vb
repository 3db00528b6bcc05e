Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesServiceNew

        ''' <summary>PE049: the birthdays of the staff in office in a month (0: the whole year), by month and day.</summary>
        Public Function ImprimirMapa049(Mes As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IF(p.Docente = 'S', 'Docente', 'Não Docente') AS Categoria, " &
                         "DATE_FORMAT(p.DataNascimento, '%d-%m') AS Aniversario FROM Pessoal p WHERE p.DataNascimento IS NOT NULL AND " &
                         "(p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao > NOW()) AND (@m = 0 OR MONTH(p.DataNascimento) = @m) " &
                         "ORDER BY MONTH(p.DataNascimento), DAY(p.DataNascimento), p.Nome", SQL.Parameter("m", Mes))
        End Function

    End Class

End Namespace

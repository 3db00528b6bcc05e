Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's payroll sheets (FolhasVencimentos of the Pessoal database).</summary>
    Partial Public Class UtilVencimentosFolhas

        ''' <summary>True when a payroll sheet of the month and funding source has a payment date: its salaries can no longer change.</summary>
        Public Function CheckFolhasVencimentosJaTemPagamento(IDEscola As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Fk_Escola = @escola AND Ano = @ano AND Mes = @mes AND FonteFinanciamento = @ff AND DataPagamento IS NOT NULL",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

    End Class

End Namespace

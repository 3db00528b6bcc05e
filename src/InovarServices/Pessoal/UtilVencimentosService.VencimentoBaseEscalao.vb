Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        ''' <summary>The pay position's pay this year (step table) for the person's hours in their last salary.</summary>
        Public Function GetVencimentoBaseFuncionarioTabelaEscaloes(FK_Pessoal As Integer, Indice As Integer) As Double
            ' Reads the teacher flag; a missing person gives no row, so the next line treats them
            ' as non-teaching.
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT Docente FROM Pessoal WHERE PK_Pessoal = @fk", SQL.Parameter("fk", FK_Pessoal))
            ' The step table is read for the current calendar year, not for the year of any
            ' salary, and the teacher flag counts only when exactly one row came back.
            Dim b = New VencimentosService().DaVencimentoBaseIndice(Now.Year, p.Rows.Count = 1 AndAlso VencimentosService.EDocente(p.Rows(0)(0)), Indice)
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT HorarioSemanal, HorarioCompleto FROM Vencimentos WHERE FK_Pessoal = @fk ORDER BY Ano DESC, Mes DESC LIMIT 1", SQL.Parameter("fk", FK_Pessoal))
            ' With no saved salary, or either hours value null, the full base pay is returned
            ' unscaled.
            If h.Rows.Count = 0 OrElse IsDBNull(h.Rows(0)(0)) OrElse IsDBNull(h.Rows(0)(1)) Then Return b
            Return VencimentosService.CalculaVencimentoHorario(b, CDbl(h.Rows(0)(0)), CDbl(h.Rows(0)(1)))
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>True when the person's last salary of the year has at most half the full-time hours.</summary>
        Public Function CheckPessoalMeiaJornada(FK_Pessoal As Integer, Ano As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT HorarioSemanal, HorarioCompleto FROM Vencimentos WHERE FK_Pessoal = @fk AND Ano = @a ORDER BY Mes DESC LIMIT 1", SQL.Parameter("fk", FK_Pessoal), SQL.Parameter("a", Ano))
            Return dt.Rows.Count = 1 AndAlso Not IsDBNull(dt.Rows(0)(0)) AndAlso Not IsDBNull(dt.Rows(0)(1)) AndAlso CDbl(dt.Rows(0)(0)) * 2 <= CDbl(dt.Rows(0)(1))
        End Function

    End Class

End Namespace

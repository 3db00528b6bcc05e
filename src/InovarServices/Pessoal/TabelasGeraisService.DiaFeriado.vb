Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>True when the date is one of the holidays of that year (table Feriados).</summary>
        Public Function CheckFeriado(Data As Date, Ano As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Feriados WHERE DataFeriado = @d AND YEAR(DataFeriado) = @a",
                              SQL.Parameter("d", Data.Date), SQL.Parameter("a", Ano)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace

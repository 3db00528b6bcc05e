Imports InovarMais.Core

Namespace Global.InovarDiretorApi

    ''' <summary>The absences side of the director's service.</summary>
    Public Class Faltas

        ''' <summary>
        ''' Absence communications (ComunicacaoFalta) of days from startDate to endDate that still have no
        ''' dispatch, and those dispatched from processStartDate to processEndDate; both windows are whole days.
        ''' </summary>
        Public Function GetNotificacoesDiretor(processStartDate As Date, processEndDate As Date, startDate As Date, endDate As Date) As NotificacoesDiretor
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT (SELECT COUNT(*) FROM ComunicacaoFalta WHERE (Autorizacao IS NULL OR Autorizacao = '') AND DiaFalta >= @ini AND DiaFalta < @fim + INTERVAL 1 DAY)," &
                " (SELECT COUNT(*) FROM ComunicacaoFalta WHERE Autorizacao <> '' AND DataAutorizacao >= @pini AND DataAutorizacao < @pfim + INTERVAL 1 DAY)",
                SQL.Parameter("ini", startDate.Date), SQL.Parameter("fim", endDate.Date), SQL.Parameter("pini", processStartDate.Date), SQL.Parameter("pfim", processEndDate.Date))
            Return New NotificacoesDiretor(CInt(dt.Rows(0)(0)), CInt(dt.Rows(0)(1)))
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>The school years of the service-time absences log (LogFaltasTempoServico), each as its own key and text.</summary>
        Public Function GetAnoDescricaoLogFaltasTempoServico() As Dictionary(Of String, String)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT AnoDescricao FROM LogFaltasTempoServico WHERE AnoDescricao IS NOT NULL ORDER BY AnoDescricao DESC").
                Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r(0)), Function(r) CStr(r(0)))
        End Function

        ''' <summary>The log of a school year's changed or deleted service-time absences, with the staff member's process number and name (PEDCex).</summary>
        Public Function GetLogFaltasTempoServico(Ano As String) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT l.Data, p.Numproc AS Processo, p.Nome, l.AnoDescricao AS AnoLetivo, l.Acao, l.FaltaAntes, l.DiasAntes, l.TemposAntes, l.DescontarAntes, " &
                         "l.FaltaDepois, l.DiasDepois, l.TemposDepois, l.DescontarDepois, l.Utilizador FROM LogFaltasTempoServico l LEFT JOIN Pessoal p ON p.PK_Pessoal = l.IDFuncionario " &
                         "WHERE l.AnoDescricao = @ano ORDER BY p.Nome, l.Data", SQL.Parameter("ano", Ano))
        End Function

    End Class

End Namespace

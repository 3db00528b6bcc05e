Imports InovarMais.Core
Imports MembershipRolesProfiles.RGPD

Namespace Global.InovarServices

    ''' <summary>The data-protection access log: who consulted whose data, from where, on which screen; kept in the RGPD database's RGPD_Log.</summary>
    Public Class RGPD_Helper

        Public Shared Function BuildLog(ip As String, modulo As String, vista As String, quemConsulta As RGPD_LOG_Entidade, titularesDados As List(Of RGPD_LOG_Entidade), detalhes As List(Of String)) As RGPD_Log
            Return New RGPD_Log With {.IP = ip, .Modulo = modulo, .Vista = vista, .QuemConsulta = quemConsulta,
                .TitularesDados = If(titularesDados, New List(Of RGPD_LOG_Entidade)), .Detalhes = If(detalhes, New List(Of String))}
        End Function

        Public Shared Sub SaveRGPDLog(log As RGPD_Log)
            SaveRGPDLogs(New List(Of RGPD_Log) From {log})
        End Sub

        ''' <summary>One row per log; the consulting user and the data subjects as "name (NIF)" text, the fields shown joined by commas.</summary>
        Public Shared Sub SaveRGPDLogs(logs As List(Of RGPD_Log))
            For Each log In logs
                SQL.X(SQL.BdItem.RGPD, "INSERT INTO RGPD_Log (Data, IP, Modulo, Vista, QuemConsulta, PKQuemConsulta, TitularesDados, PKsTitulares, Detalhes) VALUES (@d, @ip, @m, @v, @q, @pq, @t, @pt, @det)",
                      SQL.Parameter("d", log.Data), SQL.Parameter("ip", log.IP), SQL.Parameter("m", log.Modulo), SQL.Parameter("v", log.Vista),
                      SQL.Parameter("q", If(log.QuemConsulta Is Nothing, "", Entidade(log.QuemConsulta))), SQL.Parameter("pq", If(log.QuemConsulta Is Nothing, 0, log.QuemConsulta.PK)),
                      SQL.Parameter("t", String.Join("; ", log.TitularesDados.Select(AddressOf Entidade))), SQL.Parameter("pt", String.Join(",", log.TitularesDados.Select(Function(e) e.PK))),
                      SQL.Parameter("det", String.Join(", ", log.Detalhes)))
            Next
        End Sub

        ''' <summary>Saves the logs side by side, each on its own connection.</summary>
        Public Shared Sub SaveRGPDLogsAsParallel(logs As List(Of RGPD_Log))
            Parallel.ForEach(logs, AddressOf SaveRGPDLog)
        End Sub

        Private Shared Function Entidade(e As RGPD_LOG_Entidade) As String
            Return Trim(e.Nome & If(String.IsNullOrEmpty(e.NIF), "", " (" & e.NIF & ")") & If(String.IsNullOrEmpty(e.Email), "", " " & e.Email))
        End Function

    End Class

End Namespace

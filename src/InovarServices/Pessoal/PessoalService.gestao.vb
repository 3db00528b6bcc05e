Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The key of the staff member with that process number; 0 when there is none.</summary>
        Public Function GetPKPessoalPeloProcesso(processo As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE Numproc = @p LIMIT 1", SQL.Parameter("p", processo))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>Records an e-mail sent (or not) to a staff member, with its attachments' names and bytes (EmailsEnviados, EmailsEnviadosAnexos).</summary>
        Public Sub GravaEmailEnviado(email As DALDTOs.DTOEmailEnviado, guia As Object, pkUtilizador As Integer, utilizador As String, enderecoIP As String)
            Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal,
                "INSERT INTO EmailsEnviados (Fk_Pessoal, Fk_Utilizador, Utilizador, DataEnvio, Remetente, Destinatario, NomeDestinatario, Assunto, Texto, Enviado, Erro, EnderecoIP) " &
                "VALUES (@p, @u, @nu, @d, @r, @de, @nd, @a, @t, @e, @er, @ip); SELECT LAST_INSERT_ID();",
                SQL.Parameter("p", email.FK_Pessoal), SQL.Parameter("u", pkUtilizador), SQL.Parameter("nu", utilizador), SQL.Parameter("d", email.DataEnvio),
                SQL.Parameter("r", email.Remetente), SQL.Parameter("de", email.Destinatario), SQL.Parameter("nd", email.NomeDestinatario),
                SQL.Parameter("a", email.Assunto), SQL.Parameter("t", email.Texto), SQL.Parameter("e", email.Enviado), SQL.Parameter("er", email.Erro),
                SQL.Parameter("ip", enderecoIP)).Rows(0)(0))
            If email.Anexos Is Nothing Then Exit Sub
            For Each a In email.Anexos
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO EmailsEnviadosAnexos (Fk_EmailEnviado, Nome_Anexo, Anexo) VALUES (@id, @n, @b)",
                      SQL.Parameter("id", id), SQL.Parameter("n", a.Nome_Anexo), SQL.Parameter("b", a.Anexo))
            Next
        End Sub

        ''' <summary>The e-mails sent to a staff member, the newest first (without the attachments' bytes).</summary>
        Public Function DaListaEmailsEnviados(pkPessoal As Integer) As List(Of DALDTOs.DTOEmailEnviado)
            Return Lista("WHERE Fk_Pessoal = @p", SQL.Parameter("p", pkPessoal))
        End Function

        ''' <summary>The last 500 e-mails the program sent, to anyone, the newest first.</summary>
        Public Function DaListaEmailsLog() As List(Of DALDTOs.DTOEmailEnviado)
            Return Lista("")
        End Function

        Private Function Lista(filtro As String, ParamArray ps As MySqlConnector.MySqlParameter()) As List(Of DALDTOs.DTOEmailEnviado)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT e.*, (SELECT GROUP_CONCAT(Nome_Anexo SEPARATOR ', ') FROM EmailsEnviadosAnexos x WHERE x.Fk_EmailEnviado = e.Pk_EmailEnviado) AS NomesAnexos " &
                           "FROM EmailsEnviados e " & filtro & " ORDER BY e.DataEnvio DESC, e.Pk_EmailEnviado DESC LIMIT 500", ps)
            Dim s = Function(r As DataRow, c As String) If(IsDBNull(r(c)), "", CStr(r(c)))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOEmailEnviado(CInt(r("Pk_EmailEnviado")), s(r, "Utilizador"), CInt(r("Fk_Utilizador")),
                CInt(r("Fk_Pessoal")), 0, CDate(r("DataEnvio")), s(r, "Remetente"), s(r, "Destinatario"), s(r, "Assunto"), s(r, "Texto"), s(r, "NomeDestinatario"),
                CBool(r("Enviado")), s(r, "Erro"), s(r, "NomesAnexos").Split({", "}, StringSplitOptions.RemoveEmptyEntries).Select(Function(n) New DALDTOs.DTOAnexoEmail(0, CInt(r("Pk_EmailEnviado")), n, Nothing)).ToList(), 0)).ToList()
        End Function

    End Class

End Namespace

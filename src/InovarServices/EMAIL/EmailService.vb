Imports System.Net
Imports System.Net.Mail

Namespace Global.InovarServices.EMAIL

    ''' <summary>Sends the program's e-mails through the school's SMTP server (the settings saved in MenuConfiguracoes).</summary>
    Partial Public Class EmailService

        ''' <summary>
        ''' Sends one e-mail with its attachments from de (shown as nomeAmigavel, or the school's
        ''' name when that is empty) to para (addresses separated by ";" or ","), with an optional
        ''' reply-to and blind copy. Returns "" when the server accepted it, otherwise the error text.
        ''' </summary>
        Public Function SendEmailComAnexos_V2(nomeEscola As String, smtp As String, login As String, passw As String, porta As String, ssl As Boolean,
                                              assunto As String, de As String, para As String, texto As String, anexos As List(Of DALDTOs.DTOAnexoEmail),
                                              nomeAmigavel As String, responderPara As String, copiaOculta As String) As String
            If Trim(smtp) = "" Then Return "O servidor de SMTP não está configurado."
            If Trim(para) = "" Then Return "O destinatário não tem email."
            Try
                Using msg As New MailMessage()
                    msg.From = New MailAddress(Trim(If(Trim(de) = "", login, de)), If(Trim(nomeAmigavel) <> "", Trim(nomeAmigavel), nomeEscola))
                    For Each a In Enderecos(para) : msg.To.Add(a) : Next
                    For Each a In Enderecos(copiaOculta) : msg.Bcc.Add(a) : Next
                    For Each a In Enderecos(responderPara) : msg.ReplyToList.Add(a) : Next
                    msg.Subject = If(assunto, "")
                    msg.Body = If(texto, "")
                    If anexos IsNot Nothing Then
                        For Each an In anexos.Where(Function(x) x.Anexo IsNot Nothing)
                            msg.Attachments.Add(New Attachment(New IO.MemoryStream(an.Anexo), an.Nome_Anexo))
                        Next
                    End If
                    Using cli As New SmtpClient(Trim(smtp), If(IsNumeric(porta), CInt(porta), 25))
                        cli.EnableSsl = ssl
                        If Trim(login) <> "" Then cli.Credentials = New NetworkCredential(Trim(login), passw)
                        cli.Send(msg)
                    End Using
                End Using
                Return ""
            Catch ex As Exception
                Return ex.Message & If(ex.InnerException IsNot Nothing, " " & ex.InnerException.Message, "")
            End Try
        End Function

        ''' <summary>The e-mail settings in use, for the information box of MenuConfiguracoes.</summary>
        Public Function GetInfoConfiguracoesEmail() As String
            Dim c As New InovarDal.DALPESSOAL.Config(1)
            Return "Servidor SMTP: " & c.Smtp & vbCrLf & "Porta: " & c.PortaSMTP & vbCrLf & "Utilizador: " & c.LoginContaMail & vbCrLf &
                   "SSL: " & If(c.AutenticacaoMail, "Sim", "Não") & vbCrLf & "Nome amigável: " & c.RemetenteAlternativoEmail & vbCrLf &
                   "Responder para: " & c.EmailResponderPara
        End Function

        Private Shared Function Enderecos(lista As String) As IEnumerable(Of String)
            Return If(lista, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).Where(Function(s) s <> "")
        End Function

    End Class

End Namespace

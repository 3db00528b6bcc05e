Imports InovarMais.Core

''' <summary>The birthday e-mails sent (the e-mails recorded with the birthday subject of the settings), the latest first.</summary>
Public Class JEmailsAniversario
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' The grid is read-only and has no new-row line, so it holds only the recorded birthday
    ''' e-mails.
    ''' </summary>
    Private ReadOnly DGEnvios As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Emails de aniversário enviados"
        ClientSize = New Size(640, 360)
        Controls.Add(DGEnvios)
    End Sub

    ''' <summary>
    ''' E-mails are matched on the exact subject currently in the school setting, so e-mails
    ''' recorded under an earlier subject are not listed. A null error shows as empty text, and ties
    ''' on send time put the higher key first.
    ''' </summary>
    Public Sub PopulateForm()
        DGEnvios.DataSource = SQL.Q(SQL.BdItem.Pessoal, "SELECT DataEnvio AS Data, NomeDestinatario AS Nome, Destinatario AS Email, Enviado, IFNULL(Erro, '') AS Erro FROM EmailsEnviados " &
                                    "WHERE Assunto = @a ORDER BY DataEnvio DESC, Pk_EmailEnviado DESC", SQL.Parameter("a", UserHelper.EscolaAniversarioAssunto))
    End Sub

End Class

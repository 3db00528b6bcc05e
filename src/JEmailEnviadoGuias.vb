Imports InovarMais.Core

''' <summary>The e-mails that delivered a deduction's slips of a year (PE36), the latest first.</summary>
Public Class JEmailEnviadoGuias
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' The grid is read-only and has no new-row line, so it shows exactly the e-mails the query
    ''' returns.
    ''' </summary>
    Private ReadOnly DGEnvios As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Emails enviados"
        ClientSize = New Size(640, 360)
        Controls.Add(DGEnvios)
    End Sub

    ''' <summary>
    ''' Joins each sent e-mail to its slip to get the month and slip number, and keeps only the
    ''' slips of the given deduction and year. A null error shows as empty text. E-mails with the
    ''' same send time list the higher key first.
    ''' </summary>
    Public Sub PopulateForm(FK_Desconto As Integer, Ano As Integer)
        DGEnvios.DataSource = SQL.Q(SQL.BdItem.Pessoal, "SELECT e.DataEnvio AS Data, g.Mes, g.NumeroGuia AS Guia, e.Destinatario AS Email, e.Enviado, IFNULL(e.Erro, '') AS Erro FROM EmailsEnviados e " &
                                    "JOIN GuiasDescontoVencimento g ON g.PK_GuiaDescontoVencimento = e.Fk_Guia WHERE g.FK_Desconto = @d AND g.Ano = @a ORDER BY e.DataEnvio DESC, e.Pk_EmailEnviado DESC",
                                    SQL.Parameter("d", FK_Desconto), SQL.Parameter("a", Ano))
    End Sub

End Class

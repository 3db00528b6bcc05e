' Alert form whose panels the caller toggles through PopulateForm, one Boolean flag per panel.
' Each panel's link either sends a PDF from the site's Manuais folder as a file download or calls
' Print on btPE0171.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Public Class JAvisosAlertas
    Inherits FormBase

    ''' <summary>
    ''' Each flag sets one panel's Visible property directly, so a call with every flag False leaves
    ''' all five panels hidden.
    ''' </summary>
    Public Sub PopulateForm(MostrapnlRecupTS As Boolean, _
                            MostrapnlPE017 As Boolean, _
                            MostrapnlNotaInformativa As Boolean,
                            MostrapnlIRSNov2024 As Boolean,
                            MostraVencDez2024 As Boolean)

        ' The wait cursor covers the panel updates and is set back to Default once they finish.
        Me.Cursor = Cursors.WaitCursor

        pnlRecupTS.Visible = MostrapnlRecupTS

        pnlPE017.Visible = MostrapnlPE017

        pnlNotaInformativa.Visible = MostrapnlNotaInformativa

        pnlIRSNov2024.Visible = MostrapnlIRSNov2024

        pnlVencDez2024.Visible = MostraVencDez2024

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblPE017_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblPE017.LinkClicked
        btPE0171.Print()
    End Sub

    Private Sub lblNotaInformativa_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblNotaInformativa.LinkClicked
        ' The path is built by joining GetPhysicalWebPath's result straight to "Manuais\", so that
        ' result must already end with a separator.
        SendFile(Utils.GetPhysicalWebPath(Me) + "Manuais\Recolha_informacao_ambito_reposicao_tempo_servico_congelado_Consolidado.pdf", "Recolha_informacao_ambito_reposicao_tempo_servico_congelado_Consolidado.pdf", DownloadContentType.File)
    End Sub

    Private Sub lblInfoIRSNov2024_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblInfoIRSNov2024.LinkClicked
        Dim File As String = Utils.GetPhysicalWebPath(Me) + "Manuais\IRS_Novembro_2024.pdf"
        ' The second argument is the name the download is offered under, here the same as the
        ' file's own name.
        SendFile(File, "IRS_Novembro_2024.pdf", DownloadContentType.File)
    End Sub

    Private Sub lblVencDez2024_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblVencDez2024.LinkClicked
        ' Same download pattern, reading a different PDF from the Manuais folder.
        Dim File As String = Utils.GetPhysicalWebPath(Me) + "Manuais\IRS_Dezembro_2024.pdf"
        SendFile(File, "IRS_Dezembro_2024.pdf", DownloadContentType.File)
    End Sub
End Class

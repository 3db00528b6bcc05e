' Report button that asks for a year through EscolherDadosPEDCex and fetches the table
' TempoServicoService.GetLogFaltasTempoServico returns for that year. It downloads that table as
' FaltasTempoServico.xls, or shows a message when the table has no rows.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports Gizmox.WebGUI.Common.Interfaces

Public Class PEDCex
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Properties"
#Region "IAmReportButton (for the Control Generic Report that opens the Report Selection Form)"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
    Public Sub Print() Implements IAmReportButton.Print
        ' Print simulates a click, so the generic report selector opens the same year dialog.
        cmdReport.PerformClick()
    End Sub
#End Region
#End Region

#Region "BotoesPrintUnicos"
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim Frm As New EscolherDadosPEDCex
        ' Printing runs only when the dialog raises PodeImprimir, which hands over the chosen year
        ' as a string that is passed unchanged to the service.
        AddHandler Frm.PodeImprimir, AddressOf ImprimirMapa
        Frm.PopulateForm()
        Frm.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(Ano As String)
        Dim SRelatorios As New InovarServices.Pessoal.TempoServicoService
        Dim DT As DataTable


        Cursor = Cursors.WaitCursor
        DT = SRelatorios.GetLogFaltasTempoServico(Ano)

        If DT.Rows.Count = 0 Then
            ' The cursor is reset before the early return because Exit Sub skips the reset at the
            ' end.
            Cursor = Cursors.Default
            Call Utils.MostraMessageBox("Relatórios", "Não existem dados")
            Exit Sub
        End If

        ' The table is turned into Excel bytes by the ExportToNewByteArrayExcel extension and sent
        ' to the browser as a download.
        Me.SendFile(DT.ExportToNewByteArrayExcel, "FaltasTempoServico.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Cursor = Cursors.Default
    End Sub
#End Region

End Class

' Report button that asks for a start and end date through EscolherEntreDatas and fetches the
' table from FaltasService.GetListagemComunicacaoFaltasCSJB for that range. It downloads the table
' as ListagemFaltas.xls, or shows a message when there are no rows.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports Gizmox.WebGUI.Common.Interfaces

Public Class PEListFaltasex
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
        ' Print simulates a click, so the generic report selector runs the same date dialog as a
        ' direct click.
        cmdReport.PerformClick()
    End Sub
#End Region
#End Region

#Region "BotoesPrintUnicos"
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim Frm As New EscolherEntreDatas
        Frm.PopulateForm()
        ' Only the dialog's PodeImprimir event triggers the export, and it passes both dates to
        ' the service unchanged.
        AddHandler Frm.PodeImprimir, AddressOf ImprimirMapa
        Frm.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(DataInicio As Date, DataFim As Date)
        Dim SRelatorios As New InovarServices.Pessoal.FaltasService
        Dim DT As DataTable


        Cursor = Cursors.WaitCursor
        DT = SRelatorios.GetListagemComunicacaoFaltasCSJB(DataInicio, DataFim)

        If DT.Rows.Count = 0 Then
            ' The cursor is reset here because Exit Sub skips the final reset.
            Cursor = Cursors.Default
            Call Utils.MostraMessageBox("Relatórios", "Não existem dados")
            Exit Sub
        End If

        ' The ExportToNewByteArrayExcel extension converts the table to Excel bytes, which are
        ' sent as a download under a fixed file name.
        Me.SendFile(DT.ExportToNewByteArrayExcel, "ListagemFaltas.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Cursor = Cursors.Default
    End Sub
#End Region

End Class

' Report button that exports yearly accumulated fund requisitions per activity to Excel. The year
' comes from ReportingHelper.Reporting_ReqFundos_Ano rather than from a dialog. The click handler
' checks it and passes it to ImprimirMapa, which queries by school id, year and school NIF and
' sends the result.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal

Public Class PERFEx
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Properties"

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

#End Region

    ''' <summary>
    ''' Print runs the same check and export as a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' A year of 0 means none was chosen, so the export stops with a warning.
        If ReportingHelper.Reporting_ReqFundos_Ano = 0 Then
            Utils.MostraMessageBox("Aviso", "Não indicou o Ano")
            Exit Sub
        End If

        ImprimirMapa(ReportingHelper.Reporting_ReqFundos_Ano)

    End Sub

    Private Sub ImprimirMapa(ByVal Ano As Integer)
        Dim svc As New RequisicaoFundosService
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = svc.GetAcumuladosReqFundosAtividades(UserHelper.IDDaEscola, Ano, UserHelper.EscolaNIFEscola)
        ' An empty table gives a warning and restores the cursor before returning, so no empty
        ' file is sent.
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Aviso", "Não existem dados")
            Exit Sub
        End If

        SendFile(dt.ExportToNewByteArrayExcel, "RequisicaoFundosAcumuladosAtividades.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class

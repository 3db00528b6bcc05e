' Report button that downloads, as an Excel file, the data sent to Primavera for a chosen year and
' month. A click opens a year-month picker filled in with the active payroll period. The picker's
' PodeImprimir event calls ImprimirMapa, which queries PrimaveraService and sends
' DadosPrimavera.xls.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports Pessoal.UserHelper
Imports Pessoal.Utils

Public Class PEPrimavera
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

    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim f As New EscolherSoAnoMes
        ' Subscribing before ShowDialog lets the picker pass the selected year and month back to
        ' ImprimirMapa.
        AddHandler f.PodeImprimir, AddressOf ImprimirMapa
        f.PopulateForm(False, VencimentosAnoActivo, VencimentosMesActivo, False)
        f.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal EmExcel As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim svc As New PrimaveraService
        ' Unlike the other exports here, this query takes only the year and month and no school
        ' identifier.
        Dim dt As DataTable = svc.GetDadosEnviadosPrimaveraParaExcel(Ano, Mes)
        ' With no rows, the cursor is restored and a warning is shown instead of the download.
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Aviso", "Não existem dados")
            Exit Sub
        End If

        SendFile(dt.ExportToNewByteArrayExcel, "DadosPrimavera.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class

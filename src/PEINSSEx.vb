' Report button that downloads INSS deductions for a chosen year and month as an Excel file. A
' click opens a year-month picker filled in with the active payroll year and month. When the
' picker raises PodeImprimir, ImprimirMapa fetches the deductions for the current school and sends
' them.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports Pessoal.UserHelper
Imports Pessoal.Utils

Public Class PEINSSEx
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
        ' The handler is attached before ShowDialog so that the picker's PodeImprimir event
        ' reaches ImprimirMapa.
        AddHandler f.PodeImprimir, AddressOf ImprimirMapa
        f.PopulateForm(False, VencimentosAnoActivo, VencimentosMesActivo, False)
        f.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal EmExcel As Boolean)
        Dim svc As New VencimentoMultiMoedaService
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = svc.GetDescontos_INSS(IDDaEscola, Ano, Mes)
        ' An empty result restores the cursor and tells the user there is no data, instead of
        ' sending an empty file.
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Relatórios", "Não existem dados")
            Exit Sub
        End If

        ' The file name joins the year and the month name from DaNomeMes, giving
        ' Descontos_INSS_<Ano>_<month name>.xls.
        SendFile(dt.ExportToNewByteArrayExcel, "Descontos_INSS_" & Ano & "_" & DaNomeMes(Mes, True) & ".xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class

' Exports the allowances and deductions for a chosen year and month as an Excel download. The
' click handler opens a year/month picker preset to the active salary period and wires its
' PodeImprimir event to ImprimirMapa. ImprimirMapa fetches the table from the salary service and
' sends it as an .xls file, or shows a message when the table has no rows.
Imports PessoalDashboard.Vencimentos

Public Class PEADEx
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Botão CFA"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As System.EventArgs) Handles cmdReport.Click
        Dim _f As New EscolherSoAnoMes
        AddHandler _f.PodeImprimir, AddressOf ImprimirMapa
        _f.PopulateForm(False, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo, False)
        _f.ShowDialog()
    End Sub
    Private Sub ImprimirMapa(Ano As Integer, Mes As Integer, MesTexto As String, EmExcel As Boolean)

        Dim Servico As New InovarServices.Pessoal.VencimentosServiceNew
        Dim DT As DataTable

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        DT = Servico.GetRelacaoAbonosDescontosVencimento(UserHelper.IDDaEscola, Ano, Mes, UserHelper.EscolaMultiMoeda)

        ' With no rows nothing is sent; the cursor is reset here because the method exits early.
        If DT.Rows.Count = 0 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            MostraMessageBox("Relatórios", "Não existem dados")
            Exit Sub
        End If

        ' The file name joins the year and the month name with its dots removed, so a month name
        ' such as "Jan." appears as "Jan".
        SendFile(DT.ExportToNewByteArrayExcel, "Abonos_Descontos_" & Ano & "_" & Replace(DaNomeMes(Mes, True), ".", "") & ".xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub


#End Region
End Class

' Exports the entries held in ReportingHelper.Reporting_MenuADM_Listagem to an Excel download
' named ADM.xls, one row per entry. Print simulates a click, and the click builds a text-only
' DataTable, fills it and sends it.
Imports InovarMais.Core
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Server
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Report button with the same IAmReportButton members as PEADEx_2: tooltip as long name, caption
''' as short name, never SensivelRGPD.
''' </summary>
Public Class PEADMex
  Implements IAmReportButton

  Public Sub New()

    ' This call is required by the Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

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

    cmdReport.PerformClick

  End Sub

  Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click

    ' When the list is Nothing or empty, the method returns silently with no message, before the
    ' cursor is changed.
    If ReportingHelper.Reporting_MenuADM_Listagem Is Nothing OrElse ReportingHelper.Reporting_MenuADM_Listagem.Count = 0 Then Exit Sub

    Cursor = Cursors.WaitCursor

    ' Every column is String, so all values, amounts included, are stored as text.
    Dim dt As New DataTable
    dt.Columns.Add("Numero", GetType(String))
    dt.Columns.Add("Nome", GetType(String))
    dt.Columns.Add("Tipo", GetType(String))
    dt.Columns.Add("Data", GetType(String))
    dt.Columns.Add("FF", GetType(String))
    dt.Columns.Add("Remuneração", GetType(String))
    dt.Columns.Add("Desconto", GetType(String))
    dt.Columns.Add("Registo Manual", GetType(String))
    dt.Columns.Add("Alteração Manual", GetType(String))
    dt.AcceptChanges()

    For Each linha In ReportingHelper.Reporting_MenuADM_Listagem

      ' Values are added by position and must follow the column order above. The two Boolean flags
      ' become "S" or "N".
      dt.Rows.Add(linha._NUBBeneficiario, linha._NomeBeneficiario, linha._TipoMovimento, linha._AnoMesReporte, linha._FonteFinanciamento, linha._RemuneracaoFinal, linha._DescontoFinal, If(linha._RegistoManual, "S", "N"), If(linha._AlteracaoManual, "S", "N"))

    Next

    Cursor = Cursors.Default

    ' ExportToNewByteArrayExcel turns the table into workbook bytes, which are sent under the
    ' fixed name ADM.xls.
    SendFile(dt.ExportToNewByteArrayExcel, "ADM.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

  End Sub

End Class

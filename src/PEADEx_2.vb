' Builds a downloadable Excel sheet that compares each employee of the current school across two
' months: base pay, gross pay, allowances, deductions and net pay, for the previous and the
' current month. Teaching and non-teaching staff get separate subtotal rows. A button click, or
' Print, which simulates one, opens an EscolherSoAnoMes dialog preset to the active payroll year
' and month. When the dialog raises PodeImprimir, ImprimirMapa runs: it fetches rows from the
' payroll service, turns each into twelve cells, sums two groups of totals split on the Docente
' column and sends the workbook to the browser. The dialog, service and workbook are created fresh
' on every run, so no state carries over between runs.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Server
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Report button reached through IAmReportButton, so callers holding the interface can read its
''' names and start it through Print.
''' </summary>
Public Class PEADEx_2
  Implements IAmReportButton

  Public Sub New()

    ' This call is required by the Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' The long report name is the tooltip text set on cmdReport, so editing that tooltip in the
  ''' designer changes this value.
  ''' </summary>
  Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
    Get
      Return ToolTip1.GetToolTip(cmdReport)
    End Get
  End Property

  ''' <summary>
  ''' The short report name is the button caption.
  ''' </summary>
  Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
    Get
      Return cmdReport.Text
    End Get
  End Property

  ''' <summary>
  ''' Always returns False, so this report is never marked SensivelRGPD.
  ''' </summary>
  Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
    Get
      Return False
    End Get
  End Property

  ''' <summary>
  ''' Goes through the same path as a user click, so it opens the year/month dialog rather than
  ''' producing the file directly.
  ''' </summary>
  Public Sub Print() Implements IAmReportButton.Print

    cmdReport.PerformClick

  End Sub

  Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click

    ' A new dialog is created on each click, and ImprimirMapa is attached to its PodeImprimir
    ' event before the dialog is shown. The file is produced only if the dialog raises that event.
    Dim f As New EscolherSoAnoMes
    AddHandler f.PodeImprimir, AddressOf ImprimirMapa
    ' The dialog starts on the active payroll year and month taken from UserHelper.
    f.PopulateForm(False, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo, False)
    f.ShowDialog()

  End Sub

  ''' <summary>
  ''' Handler for PodeImprimir, so its parameter list must match that event's signature. Ano and Mes
  ''' select the data and also appear in the file name.
  ''' </summary>
  Private Sub ImprimirMapa(Ano As Integer, Mes As Integer, MesTexto As String, EmExcel As Boolean)

    Dim service As New InovarServices.Pessoal.VencimentosServiceNew

    ' The wait cursor is set before the service call and restored both on the empty-result exit
    ' and at the normal end.
    Cursor = Cursors.WaitCursor


    ' The returned table is read below by column name: amounts for both months, a Docente marker
    ' and the TemDiferencas flags.
    Dim ds = service.GetMapaAbonosDescontosComMesAnterior(UserHelper.IDDaEscola, Ano, Mes)

    ' With no rows, no workbook is built and the user gets a message instead.
    If ds.Rows.Count = 0 Then
      Cursor = Cursors.Default
      Utils.MostraMessageBox("Relatórios", "Não existem dados")
      Exit Sub
    End If


    Dim xls As New ManageExcel.PretyXLS
    ' lstAll holds the sheet rows in order: header, one row per data row, a blank row, then the
    ' teacher and non-teacher totals. Every row must have twelve cells in the same column order,
    ' matching the 12 passed to AddShet.
    Dim lstAll As New List(Of ManageExcel.PretyXLS.Cell())


    Dim lstCellsCab As New List(Of ManageExcel.PretyXLS.Cell)
    ' Header order puts each previous-month column before its current-month one; data and totals
    ' rows follow the same order.
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Processo", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Nome", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Docente", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Vencimento Base", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Vencimento Bruto Mês Anterior", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Vencimento Bruto Mês Atual", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Total Abonos Mês Anterior", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Total Abonos Mês Atual", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Descontos Mês Anterior", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Descontos Mês Atual", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Vencimento Liquido Mês Anterior", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsCab.Add(New ManageExcel.PretyXLS.Cell("Vencimento Liquido Mês Atual", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))

    lstAll.Add(lstCellsCab.ToArray)

    ' Running totals are kept unrounded as Double and rounded to two decimals only when written to
    ' the totals rows.
    Dim TotalDocsVenBase As Double = 0.0
    Dim TotalDocsVenMesAtual As Double = 0.0
    Dim TotalDocsVenMesAnterior As Double = 0.0
    Dim TotalDocsAbonosMesAtual As Double = 0.0

    Dim TotalDocsAbonosMesAnterior As Double = 0.0
    Dim TotalDocsDescontosMesAtual As Double = 0.0
    Dim TotalDocsDescontosMesAnterior As Double = 0.0
    Dim TotalDocsVenLiquidoMesAtual As Double = 0.0
    Dim TotalDocsVenLiquidoMesAnterior As Double = 0.0


    Dim TotalNaoDocsVenBase As Double = 0.0
    Dim TotalNaoDocsVenMesAtual As Double = 0.0
    Dim TotalNaoDocsVenMesAnterior As Double = 0.0
    Dim TotalNaoDocsAbonosMesAtual As Double = 0.0

    Dim TotalNaoDocsAbonosMesAnterior As Double = 0.0
    Dim TotalNaoDocsDescontosMesAtual As Double = 0.0
    Dim TotalNaoDocsDescontosMesAnterior As Double = 0.0
    Dim TotalNaoDocsVenLiquidoMesAtual As Double = 0.0
    Dim TotalNaoDocsVenLiquidoMesAnterior As Double = 0.0

    For Each linha As DataRow In ds.Rows

      ' Any Docente value other than exactly "S", including the "" default, is counted with the
      ' non-teaching staff.
      Dim Docente As String = linha.Try("Docente", "")

      ' Each amount is read with Try and a 0.0 default.
      Dim VenBase As Double = linha.Try("VencimentoBase", 0.0)
      Dim VenMesAtu As Double = linha.Try("VencimentoBrutoMesAtual", 0.0)
      Dim VenMesAnt As Double = linha.Try("VencimentoBrutoMesAnterior", 0.0)
      Dim AbonosMesAnt As Double = linha.Try("TotalAbonosMesAnterior", 0.0)
      Dim AbonosMesAtual As Double = linha.Try("TotalAbonosMesAtual", 0.0)
      Dim DescontosMesAnt As Double = linha.Try("DescontosMesAnterior", 0.0)
      Dim DescontosMesAtual As Double = linha.Try("DescontosMesAtual", 0.0)
      Dim VenLiquidoMesAnterior As Double = linha.Try("VencimentoLiquidoMesAnterior", 0.0)
      Dim VenLiquidoMesAtu As Double = linha.Try("VencimentoLiquidoMesAtual", 0.0)

      ' Each row adds to exactly one of the two total groups, so the two totals rows together
      ' cover the whole table. For example, teacher rows with VencimentoBase 1200.50 and 980.25
      ' give TotalDocsVenBase 2180.75.
      If Docente = "S" Then
        TotalDocsVenBase += VenBase
        TotalDocsVenMesAtual += VenMesAtu
        TotalDocsVenMesAnterior += VenMesAnt
        TotalDocsAbonosMesAtual += AbonosMesAtual
        TotalDocsAbonosMesAnterior += AbonosMesAnt
        TotalDocsDescontosMesAtual += DescontosMesAtual
        TotalDocsDescontosMesAnterior += DescontosMesAnt
        TotalDocsVenLiquidoMesAtual += VenLiquidoMesAtu
        TotalDocsVenLiquidoMesAnterior += VenLiquidoMesAnterior
      Else
        TotalNaoDocsVenBase += VenBase
        TotalNaoDocsVenMesAtual += VenMesAtu
        TotalNaoDocsVenMesAnterior += VenMesAnt
        TotalNaoDocsAbonosMesAtual += AbonosMesAtual
        TotalNaoDocsAbonosMesAnterior += AbonosMesAnt
        TotalNaoDocsDescontosMesAtual += DescontosMesAtual
        TotalNaoDocsDescontosMesAnterior += DescontosMesAnt
        TotalNaoDocsVenLiquidoMesAtual += VenLiquidoMesAtu
        TotalNaoDocsVenLiquidoMesAnterior += VenLiquidoMesAnterior
      End If

      Dim lstCells As New List(Of ManageExcel.PretyXLS.Cell)
      ' Data cells go in header order, and per-row amounts are written as read, without the
      ' rounding applied to the totals.
      lstCells.Add(New ManageExcel.PretyXLS.Cell(linha.Try("Processo", ""), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(linha.Try("Nome", ""), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Left))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(Docente, 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(VenBase, 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
      ' Each previous/current pair shares one flag, so both cells change together. When the flag
      ' is True, both get 53 instead of 64 as the third Cell argument. The flags used are
      ' TemDiferencasVencBruto for gross pay, TemDiferencasTAbonos for allowances,
      ' TemDiferencasDesc for deductions and TemDiferencasReceber for net pay.
      lstCells.Add(New ManageExcel.PretyXLS.Cell(VenMesAnt, 1, If(linha.Try("TemDiferencasVencBruto", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(VenMesAtu, 1, If(linha.Try("TemDiferencasVencBruto", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(AbonosMesAnt, 1, If(linha.Try("TemDiferencasTAbonos", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(AbonosMesAtual, 1, If(linha.Try("TemDiferencasTAbonos", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(DescontosMesAnt, 1, If(linha.Try("TemDiferencasDesc", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(DescontosMesAtual, 1, If(linha.Try("TemDiferencasDesc", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(VenLiquidoMesAnterior, 1, If(linha.Try("TemDiferencasReceber", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstCells.Add(New ManageExcel.PretyXLS.Cell(VenLiquidoMesAtu, 1, If(linha.Try("TemDiferencasReceber", False), 53, 64), NPOI.SS.UserModel.HorizontalAlignment.Right))
      lstAll.Add(lstCells.ToArray)

    Next
    ' A row of twelve empty cells separates the data rows from the totals.
    Dim lstCellsVazio As New List(Of ManageExcel.PretyXLS.Cell)
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsVazio.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstAll.Add(lstCellsVazio.ToArray)



    ' Totals row for rows where Docente was "S". The label fills the first column and the name and
    ' Docente columns stay empty, so the amounts line up under their headers.
    Dim lstCellsDocs As New List(Of ManageExcel.PretyXLS.Cell)
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell("Total Docentes", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Left))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    ' Arredonda with 2 rounds each accumulated sum to two decimals at the point it is written.
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsVenBase, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsVenMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsVenMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsAbonosMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsAbonosMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsDescontosMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsDescontosMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsVenLiquidoMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDocsVenLiquidoMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstAll.Add(lstCellsDocs.ToArray)

    ' Same layout for every row not counted as a teacher.
    Dim lstCellsNaoDocs As New List(Of ManageExcel.PretyXLS.Cell)
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell("Total Não Docentes", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Left))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell("", 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsVenBase, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsVenMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsVenMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsAbonosMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsAbonosMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsDescontosMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsDescontosMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsVenLiquidoMesAnterior, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstCellsNaoDocs.Add(New ManageExcel.PretyXLS.Cell(InovarServices.GLOBAL_.UtilService.Arredonda(TotalNaoDocsVenLiquidoMesAtual, 2), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Right))
    lstAll.Add(lstCellsNaoDocs.ToArray)

    ' The whole list is written as one sheet, and 12 is the column count every row was built to.
    xls.AddShet(lstAll, "Abonos_Descontos", 12, 0)
    ' The file name joins the chosen year and the month name from Utils.DaNomeMes, giving the form
    ' AbonosDescontos_<Ano>_<month name>.xls.
    SendFile(xls.AsByteArray, "AbonosDescontos_" & Ano & "_" & Utils.DaNomeMes(Mes, True) & ".xls", InovarMais.Core.Shared.DownloadContentType.Excel)

    ' Restored only after the bytes have been handed to SendFile.
    Cursor = Cursors.Default

  End Sub

End Class

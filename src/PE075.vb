' A report button that prints the monthly social security submission as one merged PDF. A click
' first checks the selected year and month. Then VerificaImpressao loads the month's SS file once
' and asks the print service for one DataTable per rate. It renders each table through
' GeraImpressao and builds a per-rate summary table for GeraImpressaoResumo. All resulting streams
' are merged, sent as a download and then disposed.
Imports System
Imports System.IO
Imports System.Web

Imports Gizmox.WebGUI.Forms

Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.Seguranca

Imports ReportingHelper
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports i9.API

Partial Public Class PE075
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The full name is the tooltip text shown on the report button.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' The button caption also serves as the download file name.
    ''' </summary>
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

    ''' <summary>
    ''' Simulates a click so that programmatic printing goes through the same year and month
    ''' validation.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' A zero year or month is rejected; no other range check is made here.
        If Reporting_MenuSS_Ano = 0 Or Reporting_MenuSS_Mes = 0 Then
            MostraMessageBox("Impressões", "Ano/Mês inválido")
            Exit Sub
        Else
            ' FF 0 is passed to the print service and also suppresses the fund suffix in the month
            ' label.
            VerificaImpressao(0)
        End If
    End Sub

    Private Sub VerificaImpressao(ByVal FF As Integer)
        Me.Cursor = Cursors.WaitCursor

        Dim dc As Dictionary(Of String, List(Of Double))

        Dim bllImpressoes As New InovarServices.Pessoal.ImpressoesService
        Dim BLLSS As New InovarServices.Pessoal.SegurancaSocialService

        Dim Ano As Integer = ReportingHelper.Reporting_MenuSS_Ano
        Dim Mes As Integer = ReportingHelper.Reporting_MenuSS_Mes

        ' Loaded once and reused for both the detail tables and the summary values.
        Dim DtoFicheiro As DTOFicheiroSS = BLLSS.DaFicheiroSS(UserHelper.IDDaEscola, Ano, Mes, True, UserHelper.TratarNumDiasSSHorIncompletos, "", UserHelper.EscolaPortuguesaAngola)

        Dim DsImp As List(Of System.Data.DataTable) = bllImpressoes.PrintMapa075(UserHelper.IDDaEscola, Ano, Mes, FF, DtoFicheiro)
        ' An empty result resets the cursor before exiting, because the normal reset only happens
        ' at the end of the method.
        If DsImp.Count = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Exit Sub
        End If

        Dim ListaStream As New List(Of System.IO.Stream)

        ' Month 3 gives "03-" followed by the year; a non-zero FF such as 5 then adds " (FF.5)".
        Dim StringMes As String = If(Mes < 10, "0", "") & Mes & "-" & Ano
        If FF <> 0 Then StringMes += " (FF." & FF & ")"
        ' One PDF stream per returned table, in list order.
        For i As Integer = 0 To DsImp.Count - 1
            Dim TotalVencimento As Double = 0
            Dim TaxaVencimento As String = ""
            For Each Dr As System.Data.DataRow In DsImp(i).Rows
                ' The value kept is the Taxa of the last row. A table with no rows leaves "" for
                ' that page.
                TaxaVencimento = Dr.Item("Taxa")
                Dim TaxaNumero As Double = Dr.Item("TaxaNumero")
                Dim ValorTax As Double = Dr.Item("Valor")

                TotalVencimento += ValorTax
            Next

            ' Null streams are skipped so they never reach the merge.
            Dim streamDoc As System.IO.Stream = GeraImpressao(DsImp(i), TaxaVencimento, StringMes)
            If streamDoc IsNot Nothing Then
                ListaStream.Add(streamDoc)
            End If
        Next

        ''==================================
        ''Valores resumos
        ''==================================
        Dim DtResumo As New System.Data.DataTable
        ' Column order must match the argument order of the Rows.Add call below.
        DtResumo.Columns.Add("TotalVencimentos", GetType(Double))
        DtResumo.Columns.Add("Taxa", GetType(String))
        DtResumo.Columns.Add("Total", GetType(Double))
        DtResumo.AcceptChanges()


        Dim DcsVencimentos As List(Of Dictionary(Of String, List(Of Double))) = BLLSS.GetDicionariosValoresGridTaxasSS_Ficheiro(Ano, Mes, DtoFicheiro.FicheiroSS_Valores, 0)
        dc = New Dictionary(Of String, List(Of Double))
        ' Uses the fourth dictionary returned. Each key is a rate name whose value list is summed
        ' below.
        dc = DcsVencimentos(3)
        For Each k In dc.Keys
            Dim TotalVencimentosTaxa As Double = 0, TotalTaxa As Double = 0
            For i As Integer = 0 To dc(k).Count - 1
                TotalVencimentosTaxa += dc(k)(i)
            Next
            Dim TaxaTupple As Tuple(Of Double, String) = BLLSS.GetValorTaxaDoubleGridTaxasSS(k)
            ' Rate amount is the sum times the percentage, rounded to two places. A sum of 1000 at
            ' 23.75 gives 237.50.
            TotalTaxa = InovarServices.GLOBAL_.UtilService.Arredonda(TotalVencimentosTaxa * (TaxaTupple.Item1 / 100), 2)
            ' Rates whose computed amount is zero get no summary row.
            If TotalTaxa <> 0 Then
                ' Strips the percent sign from the rate label for the summary column.
                Dim NomeTaxa As String = Replace(TaxaTupple.Item2, "%", "")
                DtResumo.Rows.Add(UtilService.Arredonda(TotalVencimentosTaxa, 2), NomeTaxa, TotalTaxa)
                DtResumo.AcceptChanges()
            End If
        Next

        ' The summary is added last, so its pages follow all the detail pages in the merged PDF.
        ListaStream.Add(GeraImpressaoResumo(DtResumo, StringMes))
        Me.SendFile(JuntarVariosPDFsNumSo(Me, ListaStream), NomeReduzidoRelatorio & ".pdf", DownloadContentType.application_pdf)
        ' Streams are disposed only after the merged file has been handed to SendFile.
        For Each streamDoc As System.IO.Stream In ListaStream
            streamDoc.Dispose()
        Next

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the detail report with one rate's table and the school header fields, then exports it
    ''' to PDF.
    ''' </summary>
    Private Function GeraImpressao(ByVal DT As System.Data.DataTable, ByVal Taxa As String, ByVal MesReferencia As String) As System.IO.Stream
        Using Relatorio As New PE075_RelacaoDadosEnviados_SS
            Relatorio.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula values are wrapped in single quotes as string literals. Free-text school
            ' fields pass through FazTexto, while codes, the NIF, the month label and the rate are
            ' inserted as they are.
            Relatorio.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            Relatorio.Database.Tables(0).SetDataSource(DT)
            Relatorio.DataDefinition.FormulaFields("NomeEntidade").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            Relatorio.DataDefinition.FormulaFields("CodigoSS").Text = "'" & UserHelper.EscolaCodigo_SS & "'"
            Relatorio.DataDefinition.FormulaFields("NumeroSS").Text = "'" & UserHelper.EscolaNumero_SS & "'"
            Relatorio.DataDefinition.FormulaFields("NIF").Text = "'" & UserHelper.EscolaNIFEscola & "'"
            Relatorio.DataDefinition.FormulaFields("MesReferencia").Text = "'" & MesReferencia & "'"
            ' The rate label is written into the formula field named "Ano".
            Relatorio.DataDefinition.FormulaFields("Ano").Text = "'" & Taxa & "'"

            Relatorio.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE075'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The report object is disposed by Using, but the exported stream is returned open;
            ' VerificaImpressao disposes it.
            Return Relatorio.ExportToStream(ExportFormatType.PortableDocFormat)
        End Using
    End Function

    ''' <summary>
    ''' Same header filling as GeraImpressao but on the summary report, with no rate field and
    ''' module name PE076.
    ''' </summary>
    Private Function GeraImpressaoResumo(ByVal DT As System.Data.DataTable, ByVal MesReferencia As String) As System.IO.Stream
        Using Relatorio As New PE076_RelacaoDadosEnviados_SS_Resumo
            Relatorio.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Relatorio.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            Relatorio.Database.Tables(0).SetDataSource(DT)
            Relatorio.DataDefinition.FormulaFields("NomeEntidade").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            Relatorio.DataDefinition.FormulaFields("CodigoSS").Text = "'" & UserHelper.EscolaCodigo_SS & "'"
            Relatorio.DataDefinition.FormulaFields("NumeroSS").Text = "'" & UserHelper.EscolaNumero_SS & "'"
            Relatorio.DataDefinition.FormulaFields("NIF").Text = "'" & UserHelper.EscolaNIFEscola & "'"
            Relatorio.DataDefinition.FormulaFields("MesReferencia").Text = "'" & MesReferencia & "'"

            Relatorio.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE076'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Relatorio.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            Return Relatorio.ExportToStream(ExportFormatType.PortableDocFormat)
        End Using
    End Function
End Class

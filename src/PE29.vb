' Builds the annual IRS listing for the school in UserHelper.IDDaEscola and the year in
' ReportingHelper.Reporting_IRSAnual_AnoCivil. The click handler rejects a year of 0 and asks
' ImprimeRelacaoAnual for a PDF stream. When a stream comes back, the handler passes it in a list
' to JuntarVariosPDFsNumSo and sends the result as RelacaoAnualIRS.pdf. ImprimeRelacaoAnual loads
' the rows from ImpressoesService, sums the totals from that table, fills the newer report layout
' and exports to PDF.
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports Gizmox.WebGUI.Forms

Public Class PE29

    Implements IAmReportButton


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

    ''' <summary>
    ''' Runs the same path as a user click, including the year check.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Year 0 is treated as no year chosen. The check runs before the wait cursor is set, so
        ' nothing needs resetting on this exit.
        If ReportingHelper.Reporting_IRSAnual_AnoCivil = 0 Then
            MostraMessageBox("Impressões", "Não indicou o Ano.")

            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Holds at most the single annual stream. An empty list means the service returned no
        ' rows.
        Dim LstPastaIRSMes As New List(Of IO.Stream)

        Dim RelacaoAnualIRS As IO.Stream = ImprimeRelacaoAnual(ReportingHelper.Reporting_IRSAnual_AnoCivil)
        If Not RelacaoAnualIRS Is Nothing Then
            LstPastaIRSMes.Add(RelacaoAnualIRS)
        End If

        If LstPastaIRSMes.Count > 0 Then
            Me.SendFile(JuntarVariosPDFsNumSo(Me, LstPastaIRSMes), "RelacaoAnualIRS.pdf", DownloadContentType.Pdf)
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Unlike the monthly report, the rows arrive as a DataTable from the service and are bound to
    ''' the report unchanged. Only the totals are computed here.
    ''' </summary>
    Private Function ImprimeRelacaoAnual(Ano As Integer) As System.IO.Stream

        Dim sImpressoes As New InovarServices.Pessoal.ImpressoesService()

        Dim dtRelacaoAnualIRS As DataTable

        Dim RelIRSAnual As IO.Stream = Nothing
        Dim T_AA As Double = 0
        Dim T_Tributavel As Double = 0
        Dim T_IRS As Double = 0
        Dim T_SS As Double = 0
        Dim T_Sindicato As Double = 0
        Dim TSTrib As Double = 0
        Dim TSIRS As Double = 0

        dtRelacaoAnualIRS = sImpressoes.ImprimirMapaRelacaoAnualIRS(UserHelper.IDDaEscola, Ano)

        ' Returning Nothing leaves the caller's list empty, which leads to the no-data message.
        If dtRelacaoAnualIRS.Rows.Count = 0 Then Return Nothing

        ' Column values are read through DataRows.Try, with 0 or False as the fallback. Tributavel
        ' is summed over every row, previous-year rows included, and rows flagged AnosAnteriores
        ' are also added to T_AA.
        For Each l As DataRow In dtRelacaoAnualIRS.Rows
            T_Tributavel += DataRows.Try(Of Double)(l, "Tributavel", 0)
            T_IRS += DataRows.Try(Of Double)(l, "IRS", 0)
            T_SS += DataRows.Try(Of Double)(l, "SS", 0)
            T_Sindicato += DataRows.Try(Of Double)(l, "Sindicato", 0)
            If DataRows.Try(Of Boolean)(l, "AnosAnteriores", False) Then
                T_AA += DataRows.Try(Of Double)(l, "Tributavel", 0)
            End If
            TSTrib += DataRows.Try(Of Double)(l, "TaxaSuplementar_Tributavel", 0)
            TSIRS += DataRows.Try(Of Double)(l, "TaxaSuplementar_IRS", 0)
        Next

        ' The caller passes this same year as Ano, so both values agree.
        Dim Ano1 As String = CStr(ReportingHelper.Reporting_IRSAnual_AnoCivil)

        ' The newer layout is used for every year here, so the supplementary-tax fields are always
        ' written.
        Using rptIRsAnual As New PE028_Relacao_Anual_IRS_Novo()


            rptIRsAnual.Subreports(0).Database.Tables(0).SetDataSource(LogotiposRelatoriosDataTable)
            ' Single quotes in the name are doubled so the name stays inside the quoted formula
            ' literal.
            rptIRsAnual.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & EscolaNomeEscolaImpressao.Replace("'", "''") & "'"

            rptIRsAnual.Database.Tables(0).SetDataSource(dtRelacaoAnualIRS)
            rptIRsAnual.DataDefinition.FormulaFields("Ano").Text = "'" & Ano1 & "'"
            rptIRsAnual.DataDefinition.FormulaFields("Anual").Text = "'ANUAL'"

            ' The current-year taxable total removes the previous-year part from the overall sum.
            ' Rows of 1000 and 150 (AA) give 1150 overall and 150 AA, so this field shows 1000.00
            ' while T_TributavelFinal shows the full 1150.00.
            rptIRsAnual.DataDefinition.FormulaFields("T_TributavelAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_Tributavel - T_AA, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_IRSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_IRS, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SS, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SindicatoAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_Sindicato, 2)) & "'"

            ' Only the taxable amount is split by year. The IRS, SS and union totals count every
            ' row as current and show 0.00 for previous years.
            rptIRsAnual.DataDefinition.FormulaFields("T_TributavelAnoAnterior").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_AA, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_IRSAnoAnterior").Text = "'0.00'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SSAnoAnterior").Text = "'0.00'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SindicatoAnoAnterior").Text = "'0.00'"

            rptIRsAnual.DataDefinition.FormulaFields("T_TributavelFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_Tributavel, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_IRSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_IRS, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SS, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_SindicatoFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_Sindicato, 2)) & "'"

            rptIRsAnual.DataDefinition.FormulaFields("T_TSTribCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSTrib, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_TSIRSCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSIRS, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_TSTribAnoAnterior").Text = "'0.00'"
            rptIRsAnual.DataDefinition.FormulaFields("T_TSIRSAnoAnterior").Text = "'0.00'"

            rptIRsAnual.DataDefinition.FormulaFields("T_TSTribFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSTrib, 2)) & "'"
            rptIRsAnual.DataDefinition.FormulaFields("T_TSIRSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSIRS, 2)) & "'"

            rptIRsAnual.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE029'"
            rptIRsAnual.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(EscolaMoradaEscola) & " - " & FazTexto(EscolaCodigoPostalEscola) & "'"
            rptIRsAnual.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(EscolaTelefoneEscola) & "'"
            rptIRsAnual.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(EscolaFaxEscola) & "'"
            rptIRsAnual.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(EscolaEmailEscola) & "'"

            ' Export is always PDF, matching the .pdf name the caller sends it under.
            RelIRSAnual = rptIRsAnual.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

        End Using

        Return RelIRSAnual

    End Function

End Class

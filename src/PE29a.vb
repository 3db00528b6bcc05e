' Prints the annual IRS summary as a PDF for the civil year held in the reporting helper. The
' cmdReport click handler, also reached through Print, checks the year, shows a wait cursor and
' asks ImprimeRelacaoAnual for a report stream. That function loads the year's rows from the
' service and sums each amount column across the rows. It then writes the rounded totals as quoted
' text into the template's formula fields and exports the template. A returned stream goes through
' JuntarVariosPDFsNumSo and is sent as RelacaoAnualIRS.pdf, while Nothing leads to a no-data
' message.
#Region " ImportsDclarations "
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions.Data
Imports System.IO
Imports System.Web
Imports ICSharpCode
Imports ICSharpCode.SharpZipLib.Zip
#End Region

Public Class PE29a
    Implements IAmReportButton

#Region " Web Form Designer Generated Code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Web Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


#End Region

#Region " IAmReportButton Interface "

#Region " PrintButtonsHelperForm "

    ''' <summary>
    ''' nome extenso do relatório
    ''' use: tooltip
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' Reads the long report name from the tooltip on cmdReport, so changing that tooltip
            ' changes what interface callers see.
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property
    ''' <summary>
    ''' nome reduzido do relatório para botões
    ''' use: text dos builders
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' se IsNothing/True não pode aceder à impressao
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Expose the shared behavior to print to reuse it when printing from Impressoes.aspx
    ''' </summary>
    Public Sub [Print]() Implements IAmReportButton.Print
        ' Fires the same Click handler a user would, so printing from outside goes through the
        ' same year check.
        cmdReport.PerformClick()
    End Sub

#End Region

#End Region

#Region " Control Events "

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReport.Click

        ' A zero year means none was entered, so the handler stops before any query or cursor
        ' change.
        If ReportingHelper.Reporting_IRSMensal_AnoCivil = 0 Then
            MostraMessageBox("Impressões", "Não indicou o Ano.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The merge call takes a list, so the single annual stream is wrapped in one even though
        ' at most one entry is ever added here.
        Dim RelatoriosStreams As New List(Of Stream)

        Dim CR As System.IO.Stream = ImprimeRelacaoAnual(ReportingHelper.Reporting_IRSMensal_AnoCivil) ''Chama Método Auxiliar para Gerar CrystalReport
        If CR IsNot Nothing Then
            RelatoriosStreams.Add(CR)
        End If

        If RelatoriosStreams.Count > 0 Then
            SendFile(JuntarVariosPDFsNumSo(Me, RelatoriosStreams), "RelacaoAnualIRS.pdf", DownloadContentType.PDF)
        Else
            ' The cursor is reset before the message box so the wait cursor does not stay visible
            ' behind it. The reset after the If covers the success path.
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Function ImprimeRelacaoAnual(ByVal Ano As Integer) As System.IO.Stream

        Dim ImprimeService As New InovarServices.Pessoal.ImpressoesService
        Dim MemStream As System.IO.Stream = Nothing


        ' Running totals across all rows, each rounded to two decimals only when written into the
        ' report.
        Dim TributavelCorrenteAno As Double = 0
        Dim IRS As Double = 0
        Dim SS As Double = 0
        Dim Sindicato As Double = 0

        Dim TributavelAnoAnterior As Double = 0
        Dim TaxaSuplementar_Tributavel As Double = 0 ''Tributavel
        Dim TaxaSuplementar_IRS As Double = 0 ''Irs Taxa Suplementar


        Dim DT As DataTable = ImprimeService.ImprimirMapaRelacaoAnualIRS(UserHelper.IDDaEscola, Ano)

        ' An empty result returns Nothing, which the caller turns into the no-data message.
        If DT.Rows.Count = 0 Then
            Return Nothing
        End If


        For Each r As DataRow In DT.Rows
            ' Each column is read through r.Try, with 0D or False given as its fallback value.
            TributavelCorrenteAno += r.Try("Tributavel", 0D)
            IRS += r.Try("IRS", 0D)
            SS += r.Try("SS", 0D)
            Sindicato += r.Try("Sindicato", 0D)

            ' A row flagged AnosAnteriores adds its Tributavel to TributavelAnoAnterior as well,
            ' so TributavelCorrenteAno still holds the full taxable total of all rows.
            If r.Try("AnosAnteriores", False) Then
                TributavelAnoAnterior += r.Try("Tributavel", 0D)
            End If

            TaxaSuplementar_Tributavel += r.Try("TaxaSuplementar_Tributavel", 0D)
            TaxaSuplementar_IRS += r.Try("TaxaSuplementar_IRS", 0D)
        Next

        ' The Ano formula takes the helper's year again, which is the same value the caller passed
        ' in as Ano.
        Dim AnoCivil As String = CType(ReportingHelper.Reporting_IRSMensal_AnoCivil, String)

        Using rptTemplate As New PE028_Relacao_Anual_IRS_Novo

            rptTemplate.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            rptTemplate.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            With rptTemplate
                .Database.Tables(0).SetDataSource(DT)

                .DataDefinition.FormulaFields("Ano").Text = "'" & AnoCivil & "'"
                .DataDefinition.FormulaFields("Anual").Text = "'ANUAL'"


                ' The current-year taxable figure subtracts the flagged rows. For example, an
                ' unflagged row of 1000 and a flagged row of 200 give TributavelCorrenteAno 1200
                ' and TributavelAnoAnterior 200. This field then shows 1000, the previous-year
                ' field shows 200 and T_TributavelFinal shows 1200.
                .DataDefinition.FormulaFields("T_TributavelAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TributavelCorrenteAno - TributavelAnoAnterior, 2)) & "'"
                .DataDefinition.FormulaFields("T_IRSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(IRS, 2)) & "'"
                .DataDefinition.FormulaFields("T_SSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(SS, 2)) & "'"
                .DataDefinition.FormulaFields("T_SindicatoAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(Sindicato, 2)) & "'"

                .DataDefinition.FormulaFields("T_TributavelAnoAnterior").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TributavelAnoAnterior, 2)) & "'"
                ' IRS, SS and Sindicato have no previous-year share, so these fields are fixed at
                ' zero and the Final fields equal the current-year sums.
                .DataDefinition.FormulaFields("T_IRSAnoAnterior").Text = "'0.00'"
                .DataDefinition.FormulaFields("T_SSAnoAnterior").Text = "'0.00'"
                .DataDefinition.FormulaFields("T_SindicatoAnoAnterior").Text = "'0.00'"

                .DataDefinition.FormulaFields("T_TributavelFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TributavelCorrenteAno, 2)) & "'"
                .DataDefinition.FormulaFields("T_IRSFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(IRS, 2)) & "'"
                .DataDefinition.FormulaFields("T_SSFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(SS, 2)) & "'"
                .DataDefinition.FormulaFields("T_SindicatoFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(Sindicato, 2)) & "'"

                ' The supplementary-rate totals are not split by year. The current-year and Final
                ' fields carry the same sums, and the previous-year fields are zero.
                .DataDefinition.FormulaFields("T_TSTribCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TaxaSuplementar_Tributavel, 2)) & "'"
                .DataDefinition.FormulaFields("T_TSIRSCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TaxaSuplementar_IRS, 2)) & "'"
                .DataDefinition.FormulaFields("T_TSTribAnoAnterior").Text = "'0.00'"
                .DataDefinition.FormulaFields("T_TSIRSAnoAnterior").Text = "'0.00'"
                .DataDefinition.FormulaFields("T_TSTribFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TaxaSuplementar_Tributavel, 2)) & "'"
                .DataDefinition.FormulaFields("T_TSIRSFinal").Text = "'" & FormatarTexto2CasaDecimais(UtilService.Arredonda(TaxaSuplementar_IRS, 2)) & "'"


                ' Subreport 1 receives the model code PE029 and the school contacts, while
                ' subreport 0 above receives the logo table and school name.
                .Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE029'"
                .Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola) & " - " & FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"
            End With

            ' The stream is kept in a variable declared outside the Using block, so it can still
            ' be returned after the template is disposed.
            MemStream = rptTemplate.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using

        Return MemStream

    End Function

#End Region

End Class

' Builds and downloads the monthly IRS listing for the employee lines held in
' ReportingHelper.Reporting_IRSMensal_DTOFicheiro. A click, or Print, opens a format dialog whose
' PodeImprimir event calls ImprimirMapa. ImprimirMapa stores the chosen format in _FormatoFicheiro
' and then calls ImprimeRelacaoMensal, which reads that field to pick PDF or Excel export, so the
' field must be set before the call. ImprimeRelacaoMensal turns the lines into a DataTable, sums
' the totals, fills a Crystal report chosen by civil year, and returns the exported stream, or
' Nothing when there are no rows.
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarServices
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

Public Class PE28

    Implements IAmReportButton

    ''' <summary>
    ''' Export format chosen in the dialog. ImprimirMapa sets it before ImprimeRelacaoMensal reads
    ''' it, and Pdf is used until then.
    ''' </summary>
    Private _FormatoFicheiro As DownloadContentType = DownloadContentType.Pdf
    Private _ExtensaoFicheiro As String

    ''' <summary>
    ''' The long report name is the button's tooltip text, so changing the tooltip changes what
    ''' IAmReportButton callers see.
    ''' </summary>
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
    ''' Runs the same path as a user click, including the empty-data check and the format dialog.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Only Nothing is rejected here. An empty list passes this check and is caught later, when
        ' ImprimeRelacaoMensal returns Nothing.
        If ReportingHelper.Reporting_IRSMensal_DTOFicheiro Is Nothing Then
            MostraMessageBox("Impressões", "Não existem dados a Imprimir.")

            Exit Sub
        End If

        Dim fEscFormRel As New EscolherFormatoRelatorio
        ' Printing happens only when the dialog raises PodeImprimir, because this handler is the
        ' only route into ImprimirMapa.
        AddHandler fEscFormRel.PodeImprimir, AddressOf Me.ImprimirMapa
        fEscFormRel.PopulateForm(True, False)

        fEscFormRel.ShowDialog()

    End Sub

    Private Sub ImprimirMapa(ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)
        Me.Cursor = Cursors.WaitCursor

        ' Must be stored before the report is built, since ImprimeRelacaoMensal chooses the export
        ' type from this field, not from its arguments.
        _FormatoFicheiro = formato
        _ExtensaoFicheiro = ExtensaoFicheiro

        Dim rel As IO.Stream = ImprimeRelacaoMensal(ReportingHelper.Reporting_IRSMensal_DTOFicheiro)

        If rel IsNot Nothing Then
            ' The file name and content type follow the same format field used for the export, so
            ' the download matches the stream's contents.
            If _FormatoFicheiro = DownloadContentType.ExcelFile Then
                Me.SendFile(rel, "RelacaoMensalIRS.xls", DownloadContentType.ExcelFile)
            Else
                Me.SendFile(rel, "RelacaoMensalIRS.pdf", DownloadContentType.Pdf)
            End If
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Each input line becomes one row, plus a second row for any amount from previous years. The
    ''' running totals are rounded, formatted to two decimals and written into the report's formula
    ''' fields as quoted text.
    ''' </summary>
    Private Function ImprimeRelacaoMensal(LinhasF As List(Of DTOLinhaFicheiroIRS)) As System.IO.Stream

        Dim RelIRSRel As IO.Stream = Nothing
        Dim dt As New DataTable
        Dim IRSServiceXXX As New IRSService

        Dim T_AA As Double = 0
        Dim T_TributavelAnoCorrente As Double = 0
        Dim T_IRSAnoCorrente As Double = 0
        Dim T_SSAnoCorrente As Double = 0
        Dim T_SindicatoAnoCorrente As Double = 0
        Dim T_OutrosAnoCorrente As Double = 0

        Dim TSTrib As Double = 0
        Dim TSIRS As Double = 0


        ' Column order must match the positional values passed to Rows.Add below.
        dt.Columns.Add("NIF", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Tributavel", GetType(Double))
        dt.Columns.Add("IRS", GetType(Double))
        dt.Columns.Add("SS", GetType(Double))
        dt.Columns.Add("Sindicato", GetType(Double))
        dt.Columns.Add("Outros", GetType(Double))
        dt.Columns.Add("AnosAnteriores", GetType(Boolean))

        dt.Columns.Add("TaxaSuplementar_Tributavel", GetType(Double))
        dt.Columns.Add("TaxaSuplementar_IRS", GetType(Double))

        dt.AcceptChanges()

        For Each l In LinhasF
            ' The name gets the income type in brackets unless the type is 'A', so a name X with
            ' type H shows as 'X (H)'. Outros is 0 and AnosAnteriores is False for these rows.
            dt.Rows.Add(l.NIF_Funcionario, l.Nome_Funcionario & If(l.Tipo_Rendimento = "A", "", " (" & l.Tipo_Rendimento & ")"),
                      l.Rendimentos_Ano, l.Retencao_Ano, l.Contribuicao_Final, l.Quotizacao_Sindicatos, 0, False, l.Tributavel_IRSSuplementar, l.Desconto_IRSSuplementar)

            ' A non-zero previous-year amount adds a separate row flagged AnosAnteriores = True
            ' that carries only the taxable value. For example, 150 gives a row 'X (AA)' with
            ' Tributavel 150 and zeros elsewhere.
            If l.AnosAnteriores_Valor <> 0 Then
                dt.Rows.Add(l.NIF_Funcionario, l.Nome_Funcionario & " (AA)", l.AnosAnteriores_Valor, 0, 0, 0, 0, True, 0, 0)
            End If

            ' Current-year totals leave out the AA amounts. T_AA collects those separately so the
            ' final taxable total can add both.
            T_TributavelAnoCorrente += l.Rendimentos_Ano
            T_IRSAnoCorrente += l.Retencao_Ano
            T_SSAnoCorrente += l.Contribuicao_Final
            T_SindicatoAnoCorrente += l.Quotizacao_Sindicatos
            T_AA += l.AnosAnteriores_Valor

            TSTrib += l.Tributavel_IRSSuplementar
            TSIRS += l.Desconto_IRSSuplementar
        Next

        dt.AcceptChanges()

        ' No input lines means no rows. Returning Nothing makes ImprimirMapa show the no-data
        ' message instead of sending a file.
        If dt.Rows.Count = 0 Then Return Nothing

        Dim Ano = DaNomeMes(ReportingHelper.Reporting_IRSMensal_Mes, False) & " / " & ReportingHelper.Reporting_IRSMensal_AnoCivil

        Dim rptIRsRel As ReportDocument

        ' Years from 2013 on use the newer layout, which also receives the supplementary-tax
        ' totals set further down. Earlier years use the older layout and skip those totals.
        If ReportingHelper.Reporting_IRSMensal_AnoCivil >= 2013 Then
            rptIRsRel = New PE028_Relacao_Anual_IRS_Novo
        Else
            rptIRsRel = New PE028_Relacao_Anual_IRS
        End If


        ' The Using block disposes the report document after the export below has produced the
        ' stream.
        Using rptIRsRel
            rptIRsRel.Subreports(0).Database.Tables(0).SetDataSource(LogotiposRelatoriosDataTable)
            rptIRsRel.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(EscolaNomeEscolaImpressao) & "'"
            rptIRsRel.Database.Tables(0).SetDataSource(dt)
            rptIRsRel.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            rptIRsRel.DataDefinition.FormulaFields("Anual").Text = "'MENSAL'"

            rptIRsRel.DataDefinition.FormulaFields("T_TributavelAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_TributavelAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_IRSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_IRSAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_SSAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SSAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_SindicatoAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SindicatoAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_OutrosAnoCorrente").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_OutrosAnoCorrente, 2)) & "'"

            ' Previous-year rows carry only a taxable value, so their IRS, SS, union and other
            ' totals are fixed at 0.00.
            rptIRsRel.DataDefinition.FormulaFields("T_TributavelAnoAnterior").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_AA, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_IRSAnoAnterior").Text = "'0.00'"
            rptIRsRel.DataDefinition.FormulaFields("T_SSAnoAnterior").Text = "'0.00'"
            rptIRsRel.DataDefinition.FormulaFields("T_SindicatoAnoAnterior").Text = "'0.00'"
            rptIRsRel.DataDefinition.FormulaFields("T_OutrosAnoAnterior").Text = "'0.00'"


            ' The final taxable total is current plus previous years: 1000 current and 150 AA give
            ' 1150.00. The other final totals equal their current-year values, since AA rows add
            ' nothing to them.
            rptIRsRel.DataDefinition.FormulaFields("T_TributavelFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_TributavelAnoCorrente + T_AA, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_IRSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_IRSAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_SSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SSAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_SindicatoFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_SindicatoAnoCorrente, 2)) & "'"
            rptIRsRel.DataDefinition.FormulaFields("T_OutrosFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(T_OutrosAnoCorrente, 2)) & "'"

            ' Must match the choice made when the report was created, because these formula fields
            ' are written only for the newer layout.
            If ReportingHelper.Reporting_IRSMensal_AnoCivil >= 2013 Then
                rptIRsRel.DataDefinition.FormulaFields("T_TSTribCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSTrib, 2)) & "'"
                rptIRsRel.DataDefinition.FormulaFields("T_TSIRSCorrenteAno").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSIRS, 2)) & "'"
                rptIRsRel.DataDefinition.FormulaFields("T_TSTribAnoAnterior").Text = "'0.00'"
                rptIRsRel.DataDefinition.FormulaFields("T_TSIRSAnoAnterior").Text = "'0.00'"

                rptIRsRel.DataDefinition.FormulaFields("T_TSTribFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSTrib, 2)) & "'"
                rptIRsRel.DataDefinition.FormulaFields("T_TSIRSFinal").Text = "'" & FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TSIRS, 2)) & "'"
            End If

            ' The second subreport receives the module code and the school's contact details.
            rptIRsRel.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE028'"
            rptIRsRel.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(EscolaMoradaEscola) & " - " & FazTexto(EscolaCodigoPostalEscola) & "'"
            rptIRsRel.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(EscolaTelefoneEscola) & "'"
            rptIRsRel.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(EscolaFaxEscola) & "'"
            rptIRsRel.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(EscolaEmailEscola) & "'"


            ' Excel export is used only when that format was chosen. Every other format value
            ' gives a PDF.
            If _FormatoFicheiro = DownloadContentType.ExcelFile Then
                RelIRSRel = rptIRsRel.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.Excel)
            Else
                RelIRSRel = rptIRsRel.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            End If

        End Using

        Return RelIRSRel

    End Function

End Class

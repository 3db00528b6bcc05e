' Produces the PE037 PDF listing CGA deductions for a chosen year and month, exposed as a report
' button control. A click, or Print, opens the EscolherFuncionarios dialog preloaded with
' personnel keys held in ReportingHelper. When that dialog raises PodeImprimir, GeraMapa receives
' the chosen keys, reads the year and month selected in the CGA menu, fetches rows from
' ImpressoesService and fills a Crystal report that is exported as PDF and sent via SendFile. A
' zero year or month, or a query with no rows, shows a message instead of a report.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.Utils
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.CrystalReportsExtensions

Public Class PE37
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The long report name given to IAmReportButton callers is the tooltip text attached to the
    ''' report button, so both change together.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip((cmdReport))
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
    ''' Lets an outside caller run the same flow as a user click, including the employee selection
    ''' dialog.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
    Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click
        Dim idFuncionario As Integer
        ' The current employee key from ReportingHelper is handed to the dialog along with the
        ' preset key list.
        idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc

        Dim formEscolha As New EscolherFuncionarios()
        formEscolha.listaPKsPessoal = ReportingHelper.Reporting_ListaPKPessoal_CGA
        formEscolha.idFuncionario = idFuncionario
        formEscolha.impressaoListaAntiguidade = False
        formEscolha.impressaoRetencaoFonte = False
        ' The handler is attached before the dialog is populated and shown, so the PodeImprimir
        ' callback from it reaches GeraMapa.
        AddHandler formEscolha.PodeImprimir, AddressOf GeraMapa
        formEscolha.PopulateForm(False, False, False)
        formEscolha.ShowDialog()
    End Sub
    Private Sub GeraMapa(ListaPKPessoal As Dictionary(Of Integer, String), ImpWord As Boolean, ImpExcel As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim Ano, Mes As Integer
        Ano = ReportingHelper.Reporting_MenuCGA_AnoSeleccionado
        Mes = ReportingHelper.Reporting_MenuCGA_MesSeleccionado
        ' Zero in either value means no selection. The cursor is restored before the message
        ' because this branch never reaches the later reset.
        If Ano = 0 Or Mes = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não indicou Ano/Mês para impressão")
        Else
            Dim SQLDataTable As DataTable

            Dim servicoImpressoes As New ImpressoesService
            ' Rows are limited to the current school, the selected year and month, and the keys of
            ' ListaPKPessoal.
            SQLDataTable = servicoImpressoes.ImprimirMapa037(UserHelper.IDDaEscola, Ano, Mes, ListaPKPessoal.Keys.ToList())


            If SQLDataTable.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            Else
                Using report As New PE037_Relacao_Descontos_CGA
                    ' The first subreport takes the logo table and school name. The second takes
                    ' the module code and the school contact details.
                    report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
                    report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

                    report.Database.Tables(0).SetDataSource(SQLDataTable)
                    ' Formula texts are wrapped in single quotes so the report reads them as
                    ' string literals. For example, an Ano of 2000 becomes the text '2000'.
                    report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                    report.DataDefinition.FormulaFields("Mes").Text = "'" & UCase(DaNomeMes(Mes, False)) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE037'"
                    report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

                    ' The report is exported to a PDF stream inside the Using block, before the
                    ' report object is disposed, and delivered as DescontosCGA.pdf.
                    SendFile(report.ExportToStream(InovarMais.Core.Shared.DownloadContentType.PDF.ToCrystalFormat), "DescontosCGA.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
                End Using
                Me.Cursor = Cursors.Default

            End If
        End If
    End Sub

End Class

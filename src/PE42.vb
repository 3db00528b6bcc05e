' Produces the PE042 PDF for the school's active Vencimentos year and month, exposed as a report
' button control. A click, or Print, opens EscolherFuncionarios with no preset key list. Its
' PodeImprimir event calls GeraMapa with the chosen employees. GeraMapa asks
' UtilVencimentosService for the active year and month, fetches rows through ImpressoesService and
' fills a Crystal report that is exported as PDF and sent via SendFile. A zero year or month, or
' an empty result, shows a message instead.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.Utils
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.CrystalReportsExtensions
Public Class PE42
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The long report name given to IAmReportButton callers is the tooltip text of the report
    ''' button.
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
    ''' Runs the same path as a user click, so the employee selection dialog still opens.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
    Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click
        Dim idFuncionario As Integer
        idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc

        Dim formEscolha As New EscolherFuncionarios()
        ' Passing Nothing here, rather than a key list from ReportingHelper, gives the dialog no
        ' preset set of personnel keys.
        formEscolha.listaPKsPessoal = Nothing
        formEscolha.idFuncionario = idFuncionario
        formEscolha.impressaoListaAntiguidade = False
        formEscolha.impressaoRetencaoFonte = False
        ' Attached before PopulateForm and ShowDialog, so the dialog's PodeImprimir callback
        ' reaches GeraMapa.
        AddHandler formEscolha.PodeImprimir, AddressOf GeraMapa
        formEscolha.PopulateForm(False, False, False)
        formEscolha.ShowDialog()
    End Sub
    ''' <summary>
    ''' Year and month come from the school's active Vencimentos values rather than from a menu
    ''' selection, so the user cannot choose another period here.
    ''' </summary>
    Private Sub GeraMapa(ListaPKPessoal As Dictionary(Of Integer, String), ImpWord As Boolean, ImpExcel As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim Ano, Mes As Integer
        Dim servicoVencimentos As New UtilVencimentosService
        Ano = servicoVencimentos.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        Mes = servicoVencimentos.DaMesActivoVencimento(UserHelper.IDDaEscola)
        ' A zero in either value is treated as no active period. The cursor is left for the reset
        ' at the end of the method, which every branch reaches.
        If Ano = 0 Or Mes = 0 Then
            MostraMessageBox("Impressões", "Não existe Ano/Mês activo")
        Else
            Dim SQLDataTable As DataTable

            Dim servicoImpressoes As New ImpressoesService
            ' Rows are limited to the current school, the active year and month, and the keys of
            ' ListaPKPessoal.
            SQLDataTable = servicoImpressoes.ImprimirMapa042(UserHelper.IDDaEscola, Ano, Mes, ListaPKPessoal.Keys.ToList())

            If SQLDataTable.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            Else
                Using report As New PE042_Relatorio_Processamento_Vencimentos
                    ' The first subreport takes the logo table and school name. The second takes
                    ' the module code and the school contact details.
                    report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
                    report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

                    report.Database.Tables(0).SetDataSource(SQLDataTable)
                    ' Values are wrapped in single quotes so the report treats them as string
                    ' literals. For example, an Ano of 2000 becomes '2000'.
                    report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                    report.DataDefinition.FormulaFields("Mes").Text = "'" & UCase(DaNomeMes(Mes, False)) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE042'"
                    report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
                    report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

                    ' The export happens inside the Using block, before the report is disposed,
                    ' and the file is delivered as RelatorioVencimProcessados.pdf.
                    SendFile(report.ExportToStream(InovarMais.Core.Shared.DownloadContentType.PDF.ToCrystalFormat), "RelatorioVencimProcessados.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
                End Using
            End If
        End If
        ' Restores the cursor on every path. The empty-data branch also resets it earlier, before
        ' its message box.
        Me.Cursor = Cursors.Default
    End Sub
End Class

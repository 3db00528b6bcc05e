' Produces the school-year schedule-reduction list as a PDF download. The click handler fetches
' the data for the current school and school year from ImpressoesService.PrintMapa092, then
' GeraRelatorio fills the report's data source and header fields and sends the file. No empty-data
' check is made, so the file is sent even when the query returns no rows.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.CrystalReportsExtensions

Public Class PE092
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Metodos comuns a todos os relatórios"
    ''' <summary>
    ''' The long name comes from cmdReport's tooltip, and the short name from the button text.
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
    ''' Running the click handler keeps interface printing identical to a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Call cmdReport.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' The wait cursor stays on while the data is fetched and the PDF is sent, and is then reset.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim ImpressoesSvc As New ImpressoesService
        Dim DT As DataTable
        Cursor = Cursors.WaitCursor

        DT = ImpressoesSvc.PrintMapa092(UserHelper.IDDaEscola, UserHelper.AnoLectivoTexto)
        GeraRelatorio(DT, UserHelper.AnoLectivoTexto)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Formula values are wrapped in single quotes so that Crystal reads them as string literals.
    ''' </summary>
    Private Sub GeraRelatorio(DT As DataTable, AnoLetivo As String)
        Using Rpt = New PE092_RelacaoReducoesHorarios
            'Coloca logotipos
            Rpt.Subreports.Item(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            'Para Colocarmos as fotos dinamicamente nos relatorios
            Rpt.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Rpt.Database.Tables(0).SetDataSource(DT)
            Rpt.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & AnoLetivo & "'"
            'Nome identificativo do relatório. Obrigação do Ministério da Educação na impressão dos mesmos
            Rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE092'"
            'Coloca a morada ,telefone, fax e e.mail da escola
            Rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            'crExportFormatTypePortableDocFormat
            Dim Stream As IO.Stream = Rpt.ExportToStream(InovarMais.Core.Shared.DownloadContentType.PDF.ToCrystalFormat)

            ' The file name is the button text plus ".pdf". It is sent inside the Using block,
            ' while the report is still alive.
            SendFile(Stream, NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)


        End Using
    End Sub

End Class

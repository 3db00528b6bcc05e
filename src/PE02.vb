' Prints one PDF listing contracted teachers for the current school year, directly on the button
' click with no dialog or progress bar. ImprimirMapa asks the service for that year's data, stops
' with a message when there is none, fills the Crystal report's logo, data and footer sections
' from UserHelper, and sends the export to the user.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports CrystalDecisions.CrystalReports.Engine
Imports TaskBarEx
Imports InovarServices.DALDTOs
Imports InovarServices.CrystalReportsExtensions
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Public Class PE02
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Interface IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the click handler, so external printing follows the same path as the
        ' button.
        Me.cmdReport.PerformClick()
    End Sub

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
#End Region

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' Runs directly in the click handler, with no progress task, so the wait cursor stays
        ' until the PDF has been sent.
        ImprimirMapa()
    End Sub

    Private Sub ImprimirMapa()
        Me.Cursor = Cursors.WaitCursor

        ' Busca os dados da Tabela Caltedor
        Dim svc = New ImpressoesService
        ' The year is the first four characters of AnoLectivoTexto as an integer, e.g. 2023/2024
        ' gives 2023; text that does not start with four digits makes CType throw.
        Dim DtDadosP002 As DataTable = svc.ImprimirMapa002(CType(Strings.Left(UserHelper.AnoLectivoTexto, 4), Integer))
        If DtDadosP002.Rows.Count = 0 Then
            ' The cursor is reset here because this path leaves before the final reset.
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If

        ' Imprimir o Mapa
        Using rptMapa = New PE002_Relacao_Professores_Contratados
            ' Logotipos dos Relatórios
            rptMapa.Subreports.Item(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Subreport 0 carries the logos and school name, the main report the service data and
            ' school-year text, and subreport 1 the footer.
            rptMapa.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            ' Dados
            rptMapa.Database.Tables(0).SetDataSource(DtDadosP002)
            rptMapa.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & UserHelper.AnoLectivoTexto & "'"

            ' Informações Rodapé
            rptMapa.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE002" & "'"
            ' Address and postal code are joined before FazTexto, so it is applied once to the
            ' whole line.
            rptMapa.Subreports.Item(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rptMapa.Subreports.Item(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptMapa.Subreports.Item(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptMapa.Subreports.Item(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' Carregar Relatório
            Me.SendFile(rptMapa.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat), Me.NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
        End Using

        ' The export is sent inside the Using block, so the report is disposed only after SendFile
        ' has received the stream.
        Me.Cursor = Cursors.Default
    End Sub

End Class

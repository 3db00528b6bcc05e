' Report button that builds a Crystal Reports map for the current school year and downloads it in
' a format the user picks. A click opens a format dialog, and the dialog's PodeImprimir event
' calls ImprimirMapa with the chosen format and file extension. ImprimirMapa loads the year's data
' table and passes it to GeraRelatorio. GeraRelatorio fills the main report and its two
' subreports, exports them to a stream and sends it as a download named after the button text.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class PE095
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is the tooltip text attached to the report button, so editing
            ' that tooltip changes this name.
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The short name is the button caption, and GeraRelatorio also uses it as the download
            ' file name stem: a caption "PE095" with extension ".pdf" gives "PE095.pdf".
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Raises the button's Click handler, so programmatic printing goes through the same format
        ' dialog as a user click.
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim dlg As New EscolherFormatoRelatorio()
        ' The handler is attached before ShowDialog so the dialog can pass the chosen format and
        ' extension back through ImprimirMapa.
        AddHandler dlg.PodeImprimir, AddressOf Me.ImprimirMapa
        dlg.PopulateForm(True, True)
        dlg.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(formato As InovarMais.Core.Shared.DownloadContentType, ExtensaoFicheiro As String)
        Dim oImpressoesService As InovarServices.Pessoal.ImpressoesService = New InovarServices.Pessoal.ImpressoesService()
        ' The wait cursor covers both the data fetch and the export, and it is reset only after
        ' GeraRelatorio returns.
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = oImpressoesService.PrintMapa095(UserHelper.AnoLectivoTexto)
        GeraRelatorio(dt, UserHelper.AnoLectivoTexto, formato, ExtensaoFicheiro)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GeraRelatorio(DT As DataTable, AnoLetivo As String, formato As InovarMais.Core.Shared.DownloadContentType, ExtensaoFicheiro As String)
        Using rptDoc As New PE095_RelacaoReducaoHorario_Art79
            ' Subreport 0 gets the logo table and school name, and subreport 1 gets the module
            ' code and contact details. These indices follow the report layout, so reordering the
            ' subreports in the report breaks the assignments.
            rptDoc.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula text is wrapped in single quotes so Crystal evaluates it as a string
            ' literal.
            rptDoc.Subreports(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            rptDoc.Database.Tables(0).SetDataSource(DT)
            rptDoc.DataDefinition.FormulaFields.Item("AnoLectivo").Text = "'" & UserHelper.AnoLectivoTexto & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE095'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"
            ' Excel and Word map to fixed Crystal export types here, and every other download type
            ' is converted by ToCrystalFormat. In each case the caller's extension is appended to
            ' the short report name.
            Select Case formato
                Case InovarMais.Core.Shared.DownloadContentType.Excel_97_2003_Workbook_xls
                    Me.SendFile(rptDoc.ExportToStream(ExportFormatType.Excel), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
                Case InovarMais.Core.Shared.DownloadContentType.Microsoft_Word_Open_XML_Format_docx
                    Me.SendFile(rptDoc.ExportToStream(ExportFormatType.WordForWindows), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
                Case Else
                    Me.SendFile(rptDoc.ExportToStream(InovarServices.CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(formato)), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
            End Select
        End Using
    End Sub

End Class

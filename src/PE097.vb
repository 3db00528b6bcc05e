' Report button that exports a Crystal Reports listing straight to PDF, without asking for a
' format. A click fetches the data table from ImpressoesService.PrintMapa097, passing the school's
' multi-currency setting. GeraRelatorio binds that table to the main report, fills the header and
' contact subreports, and sends the exported PDF as a download named after the button text. Print
' triggers the same click path.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class PE097
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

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

    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim oImpressoesService As InovarServices.Pessoal.ImpressoesService = New InovarServices.Pessoal.ImpressoesService()
        ' The wait cursor is shown for both the fetch and the export, and it is restored only
        ' after GeraRelatorio returns.
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = oImpressoesService.PrintMapa097(False, UserHelper.EscolaMultiMoeda)
        GeraRelatorio(dt)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GeraRelatorio(DT As DataTable)
        Using rptDoc As New PE097_Faltas_Antiguidade
            ' Subreport 0 gets the logo table and school name, and subreport 1 gets the module
            ' code and school contact details. These indices depend on the report layout.
            rptDoc.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Values are wrapped in single quotes so each formula is a string literal.
            rptDoc.Subreports(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            rptDoc.Database.Tables(0).SetDataSource(DT)
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE097'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"
            ' The Using block disposes the report document after the exported stream has been
            ' handed to SendFile.
            SendFile(rptDoc.ExportToStream(InovarServices.CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(InovarMais.Core.Shared.DownloadContentType.Ficheiro_Adobe_Acrobat_pdf)), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Ficheiro_Adobe_Acrobat_pdf)
        End Using
    End Sub

End Class

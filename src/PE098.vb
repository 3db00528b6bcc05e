' Builds a one-page PDF report for the current school when the button is clicked or when Print is
' called. The click handler fetches a data table from the print service for the school key and
' passes it to GeraRelatorio. GeraRelatorio binds that table to the report, fills a header
' subreport with logos and the school name, and fills a footer subreport with contact details. It
' then exports the report as a PDF named after the button caption. The interface properties expose
' the tooltip and caption as the long and short report names.
Imports Gizmox.WebGUI.Forms
Imports Telerik.Reporting
Imports InovarMais.Core.Shared
Imports Nancy.Json
Imports InovarServices.CrystalReportsExtensions
Imports Nancy

Partial Public Class PE098
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The long name is read from the button's tooltip, so editing the tooltip changes what callers
    ''' of the interface receive.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The caption is also the base of the downloaded PDF's file name.
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Programmatic printing goes through the click handler, so both entry points share one
        ' path.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Dim DT As DataTable
        Dim sPessoal As New InovarServices.Pessoal.ImpressoesService

        Me.Cursor = Cursors.WaitCursor

        DT = sPessoal.PrintMapa098(UserHelper.IDDaEscola)

        GeraRelatorio(DT)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub GeraRelatorio(ByVal DT As DataTable)

        Using RelDados As New PE098_Faltas_Vencimentos

            ' Subreport 0 is the header and gets the logo table and the school's print name.
            ' Formula text is a quoted literal, hence the single quotes around each FazTexto
            ' value.
            RelDados.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            RelDados.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            RelDados.Database.Tables(0).SetDataSource(DT)

            ' Subreport 1 gets the module code, the address joined to the postcode by " - ",
            ' phone, fax and email.
            RelDados.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE098'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The Using block disposes the report once the exported stream has been handed to
            ' SendFile.
            SendFile(RelDados.ExportToStream(InovarMais.Core.Shared.DownloadContentType.PDF.ToCrystalFormat), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using

    End Sub

End Class

' Provides a report button that builds a PDF from ImpressoesService.ImprimirMapa003 rows,
' requested with the code "PE04", and downloads it for the current school. A click, or a call to
' Print, runs ImprimirMapa. ImprimirMapa fetches the data and reports an empty result with a
' message. Otherwise it fills the PE004_Relacao_Professores_Quadro_Grupo report and its two
' subreports from UserHelper values, then exports the result. The button caption becomes the
' download file name.
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarServices.CrystalReportsExtensions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Gizmox.WebGUI.Common.Constants
Imports Gizmox.WebGUI.Common.Interfaces
Imports i9.Utilizadores

Public Class PE04
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Propriedades"
    ''' <summary>
    ''' The long name comes from the tooltip attached to cmdReport, while the short name below is
    ''' the button caption.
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
    ''' Going through PerformClick makes Print run the same handler, and so the same data check, as
    ''' a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
#End Region

#Region "Impressões"
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ImprimirMapa()
    End Sub

    Private Sub ImprimirMapa()
        ' The wait cursor set here is restored on both the empty-data exit and the normal end of
        ' the method.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim controller As ImpressoesService = New ImpressoesService()
        Dim dt As DataTable = controller.ImprimirMapa003(UserHelper.EscolaNomeEscola, "PE04")
        If dt.Rows.Count = 0 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Return
        End If

        Using rpt As New PE004_Relacao_Professores_Quadro_Grupo
            ' Subreport 0 takes the logo table and school name and subreport 1 the contact header,
            ' so both indexes depend on the subreport order in the report layout.
            rpt.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            rpt.Database.Tables(0).SetDataSource(dt)
            ' Quoting turns the school-year text into a Crystal string literal; the same quoting
            ' is applied to every text formula below.
            rpt.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & UserHelper.AnoLectivoTexto & "'"
            ' The header shows the module code PE004, which differs from the "PE04" string passed
            ' to the service.
            rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE004" & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"
            ' The Crystal export format is derived from the same DownloadContentType.PDF passed to
            ' SendFile, keeping the stream and the declared content type aligned.
            SendFile(rpt.ExportToStream(DownloadContentType.PDF.ToCrystalFormat()), Me.NomeReduzidoRelatorio & ".pdf", DownloadContentType.PDF)
        End Using

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

#End Region

End Class

' Report button control for the PE001 general staff report. A click blocks one user type with a
' message; otherwise it opens a dialog for choosing a school and an output format. The dialog's
' PodeImprimir event runs ImprimirMapa, which fetches the report table from the service and stops
' if it is empty. It then writes an RGPD access log for the people listed, fills a Crystal report
' and its two subreports, and sends the export as a download.
Imports Gizmox.WebGUI.Forms
Imports MembershipRolesProfiles
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared.RGPD
Imports InovarServices.Pessoal
Imports Relatorios.Pessoal
Imports InovarMais.Core

Public Class PE01
    Inherits UserControlBase
    Implements IAmReportButton

#Region " Windows Form Designer generated code "

#End Region

#Region " TModPassForm Implementation "
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is read from the button's tooltip, so editing the tooltip
            ' changes the name used in RGPD logs.
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The short name is the button caption. It is the base of the downloaded file name and
            ' the first half of the RGPD log description.
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Print goes through the click handler, so the user-type check and the selection dialog
        ' also apply when printing is requested from code.
        cmdReport.PerformClick()
    End Sub
#End Region

#Region "Form Routines"

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' Users of this type only get the RGPD message and never reach the dialog.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        Dim frmEscolherDadosP001 As New EscolherDadosP001
        ' The handler is attached before the dialog is shown, because the dialog raises
        ' PodeImprimir while it is modal.
        AddHandler frmEscolherDadosP001.PodeImprimir, AddressOf ImprimirMapa
        frmEscolherDadosP001.PopulateForm()
        frmEscolherDadosP001.ShowDialog()
    End Sub

    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))

        ' Only Nome and NIF are logged as consulted fields, whatever columns the report actually
        ' shows.
        Dim LSelectedFileds As List(Of String) = {"Nome", "NIF"}.ToList()

        Dim CurrentIPAddress As String = UserHelper.LogIPAdress
        Dim LEntidades As List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)

        Dim LREpc As New List(Of MembershipRolesProfiles.RGPD.RGPD_Log)
        ' The caption and tooltip are joined with a dash, so caption "A" and tooltip "B" give
        ' "A-B".
        Dim Describer As String = NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio

        LREpc.Add(RGPD_Helper.BuildLog(CurrentIPAddress, Describer, LEntidades, LSelectedFileds, UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))
        If LREpc.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LREpc)
        End If
    End Sub

    Private Sub ImprimirMapa(ByVal FKEscola As Integer, ByVal NomeEscola As String, ByVal Formato As InovarMais.Core.Shared.DownloadContentType, ByVal ExtensaoFicheiro As String)
        Cursor = Cursors.WaitCursor

        Dim svImpressoes As New ImpressoesService()

        Dim rptTable As DataTable = svImpressoes.ImprimirMapa001(FKEscola)
        ' On an empty result the cursor is restored here, because the reset at the end of the
        ' method is not reached after Exit Sub.
        If rptTable.Rows.Count = 0 Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If

        ' Each FKPessoal value appears once, so a person listed on several rows is logged as one
        ' consulted entity. Logging happens before the report is built.
        Dim LFKPessoal As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.Distinct(rptTable, "FKPessoal").ToList
        SaveRGPD(LFKPessoal)


        Using rptFile As New PE001_Relacao_Geral_Professores
            rptFile.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula field texts are Crystal string literals, so each value passes through
            ' FazTexto and is wrapped in single quotes.
            rptFile.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            rptFile.Database.Tables(0).SetDataSource(rptTable)

            rptFile.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & UserHelper.AnoLectivoTexto & "'"
            ' When FKEscola is 0, the school suffix is empty; otherwise it becomes " - " followed
            ' by the chosen school's name.
            rptFile.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(If(FKEscola = 0, "", " - " & NomeEscola)) & "'"
            rptFile.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE001'"
            rptFile.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rptFile.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptFile.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptFile.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' Excel and Word map to fixed Crystal formats, and every other choice is converted by
            ' ToCrystalFormat. The file name is the short name plus the given extension.
            Select Case Formato
                Case InovarMais.Core.Shared.DownloadContentType.MicrosoftExcel
                    SendFile(rptFile.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel), NomeReduzidoRelatorio & ExtensaoFicheiro, Formato)
                Case InovarMais.Core.Shared.DownloadContentType.MicrosoftWord
                    SendFile(rptFile.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows), NomeReduzidoRelatorio & ExtensaoFicheiro, Formato)
                Case Else
                    SendFile(rptFile.ExportToStream(InovarServices.CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(Formato)), NomeReduzidoRelatorio & ExtensaoFicheiro, Formato)
            End Select
        End Using

        Cursor = Cursors.Default
    End Sub
#End Region

End Class

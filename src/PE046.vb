' Produces a PDF listing from the rows that PrintMapa047's sibling service call PrintMapa046
' returns for the IDVinculo chosen in EscolherVinculo, behind a report button that Print can also
' trigger. A click first stops base-type users, then copies the school details from UserHelper
' into fields, clears the PDF list and opens EscolherVinculo. That dialog's PodeImprimir event
' calls GeraMapa with the chosen id and name. GeraMapa fetches the rows, writes an RGPD log of the
' people listed, fills the Crystal report and its two subreports from the stored fields, exports a
' PDF stream and hands over to MostraResultados for the download.
Imports Utilizadores.Helper
Imports InovarMais.Core.Web
Imports RGPD_UI
Imports System.Collections.Generic
Imports InovarMais.Core.Extensions.Data
Imports Gizmox.WebGUI.Forms

Public Class PE046
    Inherits UserControlBase
    Implements IAmReportButton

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
            ' Returning True matches GeraMapa, which writes an RGPD log whenever the report has
            ' rows.
            Return True
        End Get
    End Property

    Sub Print() Implements IAmReportButton.Print
        ' Print simulates a click, so it goes through the same user-type check and dialog as a
        ' real click.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        ' Users of this type get only a message: no fields are set and no dialog opens.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        Dim _ReportingPessoal = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal

        ' These are stored in fields because GeraMapa is reached through an event that passes only
        ' the id and name.
        _AnoLetivoTexto = UserHelper.AnoLectivoTexto
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _IDEscola = UserHelper.IDDaEscola

        ' Clearing here keeps PDFs from an earlier click out of this download.
        _ListaPDFs.Clear()

        Dim vEscolherVinculo As New EscolherVinculo
        vEscolherVinculo.PopulateForm(False)
        ' The handler is attached before ShowDialog. Each time PodeImprimir is raised, GeraMapa
        ' adds to the same _ListaPDFs.
        AddHandler vEscolherVinculo.PodeImprimir, AddressOf GeraMapa
        vEscolherVinculo.ShowDialog()
    End Sub

    ' RGPD - cada pessoa impressa, fica gravada no log
    Private Sub SaveRGPD(LFKPessoal As List(Of Integer))

        ' The log marks Nome and NIF as the fields consulted, for every id in LFKPessoal.
        Dim LCamposConsultados As List(Of String) = {"Nome", "NIF"}.ToList
        Dim IPLocal As String = UserHelper.LogIPAdress
        Dim LEntidadeConsultada = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)

        Dim ListaLogs As New List(Of MembershipRolesProfiles.RGPD.RGPD_Log)
        Dim DescLogAux = NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio

        ' One log entry covers the whole list of ids, described as the button text and tooltip
        ' joined by a hyphen.
        ListaLogs.Add(RGPD_Helper.BuildLog(IPLocal, DescLogAux, LEntidadeConsultada, LCamposConsultados, UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))

        If ListaLogs.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(ListaLogs)
        End If
    End Sub

    Private Sub GeraMapa(ByVal IDVinculo As Integer, ByVal NomeVinculo As String)

        Dim _Service As New InovarServices.Pessoal.ImpressoesService

        Dim DT As DataTable = _Service.PrintMapa046(_IDEscola, IDVinculo)

        ' Logging happens only when rows came back. An empty table is still passed to the report
        ' and exported.
        If DT.Rows.Count > 0 Then
            Dim LFKPessoal = DT.Distinct("FKPessoal").ToList
            SaveRGPD(LFKPessoal)
        End If

        Using Doc As New PE046_Relacao_PessoalNaoDocente

            ' Subreports(0) gets the logo table and school name, and Subreports(1) gets the module
            ' code and contact fields. PE047 uses the opposite indices.
            Doc.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            ' Each value is wrapped in single quotes so the formula text is read as a string
            ' literal.
            Doc.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(_EscolaNomeEscolaImpressao) & "'"

            Doc.Database.Tables(0).SetDataSource(DT)
            Doc.DataDefinition.FormulaFields("Vinculo").Text = "'" & NomeVinculo & "'"
            Doc.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & _AnoLetivoTexto & "'"
            Doc.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE046'"
            Doc.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
            Doc.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(_EscolaTelefoneEscola) & "'"
            Doc.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(_EscolaFaxEscola) & "'"
            Doc.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(_EscolaEmailEscola) & "'"

            Dim pdfStream = Doc.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            ' Only a non-null export is kept. Without one the list stays empty, and
            ' MostraResultados shows the no-data message.
            If (pdfStream IsNot Nothing) Then
                _ListaPDFs.Add(pdfStream)
            End If
        End Using

        MostraResultados()
    End Sub


    Private Sub MostraResultados()

        If _ListaPDFs.Count = 0 Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' The streams are merged even when there is only one. The file name comes from the button
        ' text, so a button labelled PE046 downloads PE046.pdf.
        SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDFs), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)

        Cursor = Cursors.Default
    End Sub

    'Varáveis Globais
    Private _AnoLetivoTexto As String = ""
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    ''' <summary>
    ''' Holds the exported streams until MostraResultados merges them. The click handler empties it.
    ''' </summary>
    Private _ListaPDFs As New List(Of IO.Stream)
    ''' <summary>
    ''' Replaced from UserHelper.IDDaEscola on every click, before GeraMapa can run.
    ''' </summary>
    Private _IDEscola As Integer = 1
End Class

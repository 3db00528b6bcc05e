' Provides a screen where the user picks a year and a month and then runs several SIOE actions
' against that period: an Excel download built in the background, a worker detail query, a
' worker-exit dialog and a parish correspondence dialog. A second path collects each month's
' bank-file payroll lines, shows them in a detail form and, once that form saves, prepares folders
' and starts a background task. PopulateForm must run first: it fills both combos while Inicio is
' True and then applies access rights. The combos' Tag values remember the last selection already
' handled. AnoSel, MesSel and _ErroBarraProgresso are set on the UI side before a background task
' reads them and its completion callback reports the result.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports Newtonsoft.Json
Imports Pessoal.UserHelper
Imports System.IO


Public Class MenuSIOE
    Inherits UserControlBase
    Implements InovarServices.IConfigureAccess

    Private ServicoUtilVenc As New UtilVencimentosService
    Private sB As New BancosService
    Private sEscola As New DadosEscolaService

    ''' <summary>
    ''' While True, both combo change handlers exit at once, so selections that the code itself sets
    ''' do not count as user choices.
    ''' </summary>
    Private Inicio As Boolean = True
    Private Exportacao As DALDTOsPESSOAL.DTOExpIGEFESepa = Nothing
    Private _ErroBarraProgresso As String = ""
    Private _RelatorioExportacao As New List(Of Tuple(Of String, Boolean, Integer, String))

    Private IdEscola As Integer = 0
    Private _NifEscola As String = ""

    Private UtilizadorLog As String = ""
    Private CaminhoF As String = ""
    Private _PastaTmp As String = ""
    Private _VersaoPrograma As String = ""

    Private NomeFichZIP As String = ""
    Private IdExportacao As Integer = 0
    Private AnoSel As Integer
    Private MesSel As Integer
    Private DataExp As DateTime

    Private VersaoSWComRevision As String = ""
    Private Utilizador As String = ""
    Private EnderecoIP As String = ""


    ''' <summary>
    ''' Each entry pairs a month with that month's bank-file lines. CallProgressBar fills it, and it
    ''' is flattened for the detail form.
    ''' </summary>
    Private _ListaVencimentos As New List(Of Tuple(Of Integer, List(Of DTOLinhaFicheiroBanco)))
    ''' <summary>
    ''' Only Item1 of each pair is read here, and it is used as the month number for the bank-file
    ''' lookups.
    ''' </summary>
    Private _ListaFF As New List(Of Tuple(Of Integer, Integer))

    Private _CaminhoFicheiroXSD As String = ""

    ''' <summary>
    ''' Together with NomeDescritivo, this value identifies this screen's entry when DefineAcesso
    ''' searches the access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » SIOE"
        End Get
    End Property

#Region "Procedimentos Privados"
    ''' <summary>
    ''' Both columns hold the year, so the shown text and the value match: 2025 appears as "2025"
    ''' with value 2025.
    ''' </summary>
    Public Sub PreencheComboAnos()
        Me.cmbAno.DataSource = Nothing
        Me.cmbAno.Items.Clear()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        Dim anos = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i = 0 To anos.Count - 1
            ' Years before 2025 are left out even when the service returns them.
            If anos(i) >= 2025 Then
                dt.Rows.Add(anos(i), anos(i))
            End If
        Next
        dt.AcceptChanges()
        Gui.FillCombo(Me.cmbAno, dt, "Valor", "ID")
        Me.cmbAno.SelectedItem = Nothing
        ' -1000 can never equal a real year, so the first real pick always gets past the Tag check
        ' in cmbAno_SelectedValueChanged.
        cmbAno.Tag = -1000
    End Sub

    Public Sub PreencheComboMeses()
        Me.cmbMes.DataSource = Nothing
        Me.cmbMes.Items.Clear()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        For i = 1 To 12
            ' Rows 1 to 12 use the month number as the value, so cmbMes.SelectedValue is the month
            ' number.
            dt.Rows.Add(i, DaNomeMes(i, False))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(Me.cmbMes, dt, "Valor", "ID")
        Me.cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    Private Sub PreencheLOGExportacao()
        Me.flpExportacaoLOG.Controls.Clear()

    End Sub
    ''' <summary>
    ''' Runs on every year change, so the access key and any log entries do not carry over to the
    ''' new year.
    ''' </summary>
    Private Sub LimpaRegistos()
        Me.txtChaveAcessoSIOE.Text = ""
        Me.flpExportacaoLOG.Controls.Clear()
    End Sub

    Private Sub CallProgressBar()
        _ErroBarraProgresso = ""
        _RelatorioExportacao.Clear()
        _ListaVencimentos.Clear()
        IdEscola = UserHelper.IDDaEscola
        UtilizadorLog = UserHelper.LogUtilizadorIP
        ' The year is read from the item text and converted to Integer. This works because the
        ' Valor column equals the ID.
        AnoSel = cmbAno.GetItemText(cmbAno.SelectedItem)
        MesSel = cmbMes.SelectedValue
        DataExp = Date.Now

        _ListaFF = New RequisicaoFundosService().GetFFsDaRequisicaoFundosComValores(AnoSel, MesSel)

        ' Distinct fetches a month only once even if it appears in several pairs. For example,
        ' pairs (3,1), (3,2), (4,1) give months 3 and 4.
        For Each unica In _ListaFF.Select(Function(x) x.Item1).Distinct().ToList()
            ' An ID of 0 means no bank file exists for that month. The warning stops the whole run
            ' before the detail form opens.
            If sB.DaIDFicheiroBanco(IdEscola, AnoSel, unica) = 0 Then
                MostraMessageBox("Aviso", "Ainda não gravou o ficheiro para o banco do mês " & DaNomeMes(unica, False) & " (verifique o menu 'Banco')")
                Exit Sub
            End If
            _ListaVencimentos.Add(Tuple.Create(unica, sB.DaFicheiroBanco(IdEscola, AnoSel, unica, True, New Dictionary(Of String, String), UtilizadorLog).Lista_Vencimentos))
        Next

        Dim FrmI As New JIGEFESepaDetails()
        FrmI.PopulateForm(_ListaVencimentos.SelectMany(Function(x) x.Item2).ToList(), False, Nothing, cmbMes.GetItemText(cmbMes.SelectedItem) & " - " & AnoSel)
        ' The handler is attached before ShowDialog, so a save raised while the dialog is open
        ' reaches CheckExportacao.
        AddHandler FrmI.GravouDados, AddressOf CheckExportacao
        FrmI.ShowDialog()
    End Sub
    Private Sub CheckExportacao()


        Dim CaminhoIGEFE As String = Me.GetPhysicalWebPath & "FICHEIROS_IGEFE\SEPA"
        If Not My.Computer.FileSystem.DirectoryExists(CaminhoIGEFE) Then My.Computer.FileSystem.CreateDirectory(CaminhoIGEFE)

        ' The per-year folder sits under the SEPA folder; for 2025 it is
        ' FICHEIROS_IGEFE\SEPA\0-2025. The parent folder is created first.
        Dim CaminhoSEPA As String = Me.GetPhysicalWebPath & "FICHEIROS_IGEFE\SEPA\" & "0" & "-" & Me.AnoSel

        If Not My.Computer.FileSystem.DirectoryExists(CaminhoSEPA) Then My.Computer.FileSystem.CreateDirectory(CaminhoSEPA)

        Utilizador = ConstroiNomeUtilizadorParaLOGS()
        EnderecoIP = UserHelper.GetCallerIp(Me.Context)
        ' The revision is appended after " r"; for example, revision 7 adds " r7" to the built
        ' version text.
        _VersaoPrograma = ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & " r" & My.Application.Info.Version.Revision

        ' ProcessaDados runs as the task, and MostraResultados runs after it finishes.
        StartAsyncTask(New Action(AddressOf ProcessaDados), New Action(AddressOf MostraResultados), 1000, "", Nothing)

    End Sub

    Private Sub ProcessaDados()

    End Sub
    Private Sub MostraResultados()

    End Sub

    ''' <summary>
    ''' Deletes every file in CaminhoF. Any exception ends the loop and is ignored, so files after a
    ''' failing one stay.
    ''' </summary>
    Private Sub ApagaFicheiros()

        Try
            For Each unica In My.Computer.FileSystem.GetFiles(CaminhoF)
                My.Computer.FileSystem.DeleteFile(unica)
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ExportacaoIGEFE()

        CallProgressBar()

    End Sub
    Private Sub GravaExportacaoLOG_TudoOK(IDExportacao As Integer, VersaoSoftware As String, EnviouFicheiro As Boolean, EnvioSucesso As Boolean, RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String, CaminhoFicheiroZIP As String, NomeFicheiroZIP As String, Utilizador As String, Ip As String, UtilizadorLog As String, FF As String)

        ' An empty path skips the read, and read errors are caught without being reported.
        If CaminhoFicheiroZIP <> "" Then
            Try
                Dim bytes = File.ReadAllBytes(CaminhoFicheiroZIP)
            Catch ex As Exception
            End Try
        End If

    End Sub
#End Region

#Region "Procedimentos Publicos"
    ''' <summary>
    ''' Inicio stays True while the combos fill, so the fill does not trigger the change handlers.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        IdEscola = UserHelper.IDDaEscola
        UtilizadorLog = UserHelper.LogUtilizadorIP

        ' Both group boxes are shown only to TipoUtilizadorProgramaInovar users.
        Me.GroupBox1.Visible = UserHelper.TipoUtilizadorProgramaInovar
        Me.GroupBox2.Visible = UserHelper.TipoUtilizadorProgramaInovar

        Me.PreencheComboAnos()
        Me.PreencheComboMeses()
        Inicio = False

        DefineAcesso()
        Me.Cursor = Cursors.Default


    End Sub
#End Region

    Private Sub cmbAno_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or Inicio Then Exit Sub
        ' Repeated events for a year that was already handled are ignored by comparing with the
        ' stored Tag.
        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub
        cmbAno.Tag = cmbAno.SelectedValue
        LimpaRegistos()
        ' The month is cleared with Inicio set, so cmbMes_SelectedValueChanged exits and the user
        ' must pick the month again.
        Inicio = True
        Me.cmbMes.SelectedValue = -1
        Me.cmbMes.SelectedItem = Nothing
        Inicio = False
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or Inicio Then Exit Sub
        ' Only records the newly handled month. The month has no other effect until an action
        ' button reads it.
        If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub
        cmbMes.Tag = cmbMes.SelectedValue

    End Sub
    Private Sub DefineAcesso()
        ' With no matching profile, the screen keeps its default visibility. Program users and
        ' full-access profiles also keep everything. Otherwise BtEnviar shows only with PCriar.
        Dim Acessos As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        If Acessos Is Nothing Then Exit Sub
        If TipoUtilizadorProgramaInovar OrElse Acessos.AcessoTotal Then Exit Sub
        Me.BtEnviar.Visible = Acessos.PCriar
    End Sub
    ''' <summary>
    ''' Messages accumulate with a leading newline after the first. If only the month is missing,
    ''' the text starts with a newline, which is why callers Trim it before testing.
    ''' </summary>
    Private Function GetErros(validaChaveAcessoSIOE As Boolean) As String
        Dim msg = ""
        If cmbAno.SelectedItem Is Nothing Then msg = "Ano inválido"
        If cmbMes.SelectedItem Is Nothing Then msg &= vbNewLine & "Mês inválido"
        If validaChaveAcessoSIOE AndAlso String.IsNullOrWhiteSpace(Me.txtChaveAcessoSIOE.Text) Then msg &= vbNewLine & "Chave de acesso SIOE inválida"

        Return msg
    End Function

    Private Sub BtEnviar_Click(sender As System.Object, e As System.EventArgs) Handles BtEnviar.Click

        Dim msgErros = GetErros(False)
        If Trim(msgErros) <> "" Then
            MostraMessageBox("SIOE", msgErros)
            Exit Sub
        End If

        Dim ano As Integer = cmbAno.SelectedValue
        Dim mes As Integer = cmbMes.SelectedValue

        ' The reference date comes from the selected year and month. The returned lines are shown
        ' one per line.
        Dim lista = SIOEPublicService.GetDetalheFichaTrabalhador("000000000", "SIOE_ACCESS_KEY_PLACEHOLDER",
                                                              "000000", InovarServices.SIOEService.GetDataReferencia(ano, mes))
        Utils.MostraMessageBox("SIOE", String.Join(Environment.NewLine, lista))
    End Sub

#Region "Gerar Excel"
    Private Sub btnExportarExcel_Click(sender As Object, e As EventArgs) Handles btnExportarExcel.Click
        Dim msgErros = GetErros(False)
        If Trim(msgErros) <> "" Then
            MostraMessageBox("Exportação", msgErros)
            Exit Sub
        End If

        _ErroBarraProgresso = ""
        ' Clearing the bytes ensures an earlier result is not sent again for a new period.
        excel = Nothing
        ' The period is copied into fields before the task starts, because GeraExcelSIOE reads
        ' AnoSel and MesSel, not the combos. IdEscola keeps the value stored by PopulateForm or
        ' CallProgressBar.
        AnoSel = cmbAno.SelectedValue
        MesSel = cmbMes.SelectedValue

        StartAsyncTask(New Action(AddressOf GeraExcelSIOE), New Action(AddressOf MostraResultadosExcelSIOE), 300, "", Nothing)

    End Sub

    Private excel() As Byte = Nothing

    Private Sub GeraExcelSIOE()
        Try
            excel = InovarServices.SIOEService.GetExcel(AnoSel, MesSel, IdEscola)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs on success and on failure, so the task always reaches
            ' MostraResultadosExcelSIOE.
            SetAsyncTaskAsFinished()
        End Try
    End Sub
    Private Sub MostraResultadosExcelSIOE()
        ' Any error text set by GeraExcelSIOE replaces the download with an error popup.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Me.SendFile(excel, "SIOE_RegistoTrabalhadores.xlsx", DownloadContentType.Attachment)
    End Sub
#End Region

    Private Sub btnSaidaTrabalhadores_Click(sender As Object, e As EventArgs) Handles btnSaidaTrabalhadores.Click
        Dim msgErros = GetErros(False)
        If Trim(msgErros) <> "" Then
            MostraMessageBox("Saída de trabalhadores", msgErros)
            Exit Sub
        End If
        ' The dialog gets the selected year and month through PopulateForm. Using disposes it when
        ' the handler ends.
        Using frm As New JSaidaTrabalhadores
            frm.ShowDialog()
            frm.PopulateForm(cmbAno.SelectedValue, cmbMes.SelectedValue)
        End Using
    End Sub

    Private Sub btnFreguesias_Click(sender As Object, e As EventArgs) Handles btnFreguesias.Click
        ' Opens a 600 by 400 dialog. This action does not depend on the selected year or month.
        BlazorHelper.OpenAndDisposeDialog(i9.API.InovarPessoal.BlazorRequests.Navigator.SIOEFreguesias(), "Correspondências de freguesias SIOE", 600, 400, Nothing)
    End Sub


End Class

' Drives a screen that exports staff data for a chosen year and month, either as a downloaded ZIP
' or sent through the export aggregator with the GesEdu credentials, and records each run in an
' export LOG shown on the screen. Choosing a year clears the month, and choosing a month loads the
' export data (Exportacao) that the send button needs. The send path snapshots the selection into
' fields, runs ProcessaDados as an async task and then MostraResultados, which saves the LOG and
' reloads it. Two separate validation paths exist: a progress-bar check of staff service time, and
' a synchronous pre-export check that returns a PDF. The flag Inicio must be True whenever combos
' are changed from code, so their change handlers do nothing.
Imports InovarServices.Domain.Core.Entities
Imports InovarServices
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.LocalServiceAgent
Imports TaskBarEx
Imports InovarMais.Core.Ext
Imports InovarMais.Core.Shared
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs.Pessoal
Imports InovarServices.DALDTOsPESSOAL

Public Class MenuIGEFE
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

#Region "PROPS DA IMPLEMENTAÇÃO DE IConfigureAccess"
    ''' <summary>
    ''' DefineAcesso looks up the user's access profile entry by matching this group together with
    ''' NomeDescritivo.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » Dados PD / PND"
        End Get
    End Property

#End Region

#Region "VARIAVEIS LOCAIS"
    ''' <summary>
    ''' IGEFEService loads export data, creates the export record and saves and reads its LOG
    ''' entries.
    ''' </summary>
    Private sIGEFE As New IGEFEService
    Private sIGEFEUtil As New EXP_Pessoal_IGEFE.FicheiroIGEFEUtilsService
    Private ServicoUtilVenc As New UtilVencimentosService
    ''' <summary>
    ''' While True, both combo change handlers return at once; it is set around every change the
    ''' code makes to a combo.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Loaded when a month is chosen and reloaded on send; BtEnviar_Click does nothing while it is
    ''' Nothing.
    ''' </summary>
    Private Exportacao As DTOExpPessoalIGEFE = Nothing
    ''' <summary>
    ''' Holds exception text from the background steps; an empty or blank value means success.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _RelatorioExportacao As Tuple(Of String, Boolean, Byte(), List(Of DTOExpPIGEFELogPessoalEnviado)) 'Tuple com os dados da Exportação: Erro, Flg Resultado Exportação, Relatório, LOG
    ''' <summary>
    ''' Filled in PopulateForm and converted with CInt in GetValidacaoDocentes, so the validation
    ''' depends on PopulateForm having run first.
    ''' </summary>
    Private _NIFEscola As String = ""
    Private IdEscola As Integer = 0
    Private UtilizadorLog As String = ""
    Private _ZipBytes As Byte() = Nothing
    Private NomeFichZIP As String = ""
    ''' <summary>
    ''' Set by ProcessaDados from the save call and used afterwards by MostraResultados to write and
    ''' reload that export's LOG.
    ''' </summary>
    Private IdExportacao As Integer = 0
    Private AnoSel As Integer
    Private MesSel As Integer
    Private DataExp As Date
    Private VersaoSWComRevision As String = ""
    Private Utilizador As String = ""
    Private EnderecoIP As String = ""
#End Region

#Region "FUNCOES"

    ''' <summary>
    ''' ID and Valor both hold the year, so the text shown equals the year; CallProgressBar relies
    ''' on this when it parses AnoSel from the item text.
    ''' </summary>
    Public Sub PreencheComboAnos()  'CARREGA OS ANOS  
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer))
        dtAnos.Columns.Add("Valor", GetType(String))

        Dim Lista As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i = 0 To Lista.Count - 1
            dtAnos.Rows.Add(Lista.Item(i), Lista.Item(i))
        Next
        dtAnos.AcceptChanges()

        Gui.FillCombo(Me.cmbAno, dtAnos, "Valor", "ID")

        ' Tag keeps the last value that was handled; -1000 makes sure the first real selection is
        ' treated as a change.
        Me.cmbAno.SelectedItem = Nothing
        Me.cmbAno.Tag = -1000

    End Sub
    Public Sub PreencheComboMeses()      'CARREGA OS MESES   
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Valor", GetType(String))
        ' Month IDs are 1 to 12; MesSel and the date range in ProcessaDados read them from
        ' SelectedValue.
        For x As Integer = 1 To 12
            dtMeses.Rows.Add(x, Utils.DaNomeMes(x, False))
        Next
        dtMeses.AcceptChanges()

        Gui.FillCombo(Me.cmbMes, dtMeses, "Valor", "ID")

        Me.cmbMes.SelectedItem = Nothing
        Me.cmbMes.Tag = -1000
    End Sub
    ''' <summary>
    ''' Runs when a new month is picked: every file checkbox is ticked again, the export data is
    ''' loaded and its LOG is shown.
    ''' </summary>
    Private Sub CalculaDadosExportacao(Ano As Integer, Mes As Integer)
        Me.Cursor = Cursors.WaitCursor

        chkPessoal.Checked = True
        chkAssiduidade.Checked = True
        chkVencimentos.Checked = True
        chkTempoServico.Checked = True
        chkFichCessacaoFuncoes.Checked = True

        chkCessacao.Checked = False
        If Ano > 2019 Then chkCessacao.Visible = False 'n permite fazer Cessacao com ano >=2020

        ' Only August and September 2024 preset a start year of 2010, and only the base user type
        ' sees the box; any other period sends 0, since the box is hidden and holds "0".
        If Ano = 2024 AndAlso {8, 9}.Contains(Mes) Then
            txtAnoInicioCessacao.Text = "2010"
            txtAnoInicioCessacao.Visible = UserHelper.TipoUtilizadorProgramaInovar_Base
        Else
            txtAnoInicioCessacao.Text = "0"
            txtAnoInicioCessacao.Visible = False
        End If

        'Ir buscar dados da Exportação
        Exportacao = sIGEFE.DaDadosExportacaoIGEFE(UserHelper.IDDaEscola, Ano, Mes)
        Me.txtCodigoEscola_Agrupamento.Text = Exportacao.Codigo_EscolaAgrup 'DADOS DA EXPORTAÇÃO

        'Mostrar LOG da Exportação
        PreencheLOGExportacao()

        ' Consultation users can load and view an export but cannot send one.
        If UserHelper.TipoUtilizadorProgramaConsulta Then Me.BtEnviar.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adds one MenuIGEFELog control for each LOG entry, each labelled with the displayed
    ''' "month/year" text of the current combos.
    ''' </summary>
    Private Sub PreencheLOGExportacao()
        Me.flpExportacaoLOG.Controls.Clear()

        For Each f As DTOExpPessoalIGEFELOG In Exportacao.Exportacao_LOG
            Dim log As New MenuIGEFELog
            log.PopulateForm(f, Me.cmbMes.GetItemText(Me.cmbMes.SelectedItem) & "/" & Me.cmbAno.GetItemText(Me.cmbAno.SelectedItem))
            Me.flpExportacaoLOG.Controls.Add(log)
        Next
    End Sub
    Private Sub LimpaRegistos()
        txtCodigoEscola_Agrupamento.Text = ""
        flpExportacaoLOG.Controls.Clear()
    End Sub
    ''' <summary>
    ''' Shared by btValidacao_Click, which creates it, and GetValidacaoDocentes, which reports
    ''' progress through it.
    ''' </summary>
    Private PBar As FrmProgressBar
#Region "IGEFE"
    ''' <summary>
    ''' Copies the selection, a timestamp, the ZIP name, the version and the caller identity into
    ''' fields before the async task starts, so ProcessaDados and MostraResultados both use the same
    ''' values.
    ''' </summary>
    Private Sub CallProgressBar()
        _ErroBarraProgresso = ""
        ' Resets the result to an empty, failed report with an empty sent list, so no values from
        ' an earlier run remain.
        _RelatorioExportacao = New Tuple(Of String, Boolean, Byte(), List(Of DTOExpPIGEFELogPessoalEnviado))("", False, Nothing, New List(Of DTOExpPIGEFELogPessoalEnviado))

        IdEscola = UserHelper.IDDaEscola
        UtilizadorLog = UserHelper.LogUtilizadorIP

        AnoSel = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        MesSel = CInt(cmbMes.SelectedValue)
        DataExp = Date.Now

        ' Item2 of the returned tuple is the ZIP file name and Item3 is the software version with
        ' a " rN" revision suffix; Item1 is not used here.
        Dim tupCaminho_zipnfich_versaoSW = sIGEFEUtil.GetCaminho_NomeZip_VersaoSoftware_IGEFE(Utils.GetPhysicalWebPath(Me), MesSel, AnoSel, Me.txtCodigoEscola_Agrupamento.Text, Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & " r" & My.Application.Info.Version.Revision)

        NomeFichZIP = tupCaminho_zipnfich_versaoSW.Item2
        VersaoSWComRevision = tupCaminho_zipnfich_versaoSW.Item3

        Utilizador = Utils.ConstroiNomeUtilizadorParaLOGS()

        EnderecoIP = UserHelper.GetCallerIp(CType(Me, Gizmox.WebGUI.Forms.UserControl).Context)

        ' ProcessaDados does the work and MostraResultados runs after it; 1000 and the empty
        ' arguments are passed as they are.
        StartAsyncTask(Sub() ProcessaDados(), Sub() MostraResultados(), 1000, "", Nothing)
    End Sub
    ''' <summary>
    ''' Any exception is stored as text rather than thrown, and Finally marks the task finished on
    ''' both the success and the failure path.
    ''' </summary>
    Private Sub ProcessaDados()

        _ErroBarraProgresso = ""

        Try

            ' Creates the export record first; the integer it returns identifies the run for the
            ' LOG written afterwards.
            Dim ANOEXP As Integer = sIGEFE.GravaExportacaoIGEFE(IdEscola, AnoSel, MesSel, Exportacao.Codigo_EscolaAgrup, UtilizadorLog)
            IdExportacao = ANOEXP

            ' The range is the whole month before the selected one: for 2024/03, DataIni is
            ' 2024-02-01 and DataFim is 2024-02-29; for 2024/01 it is 2023-12-01 to 2023-12-31.
            Dim DataIni As Date = DateAdd(DateInterval.Month, -1, New Date(AnoSel, MesSel, 1)).Date
            Dim DataFim As Date = DateAdd(DateInterval.Day, -1, New Date(AnoSel, MesSel, 1)).Date

            Dim lstCodVinculosIGEFE As List(Of Integer) = sIGEFEUtil.GetCodVinculosIGEFE(AnoSel)

            'Para anos posteriores a 2019/2020 a nova Cessacao substitui a anterior
            'SE FOR O CASO ENCONTRA-SE DEVIDAMENTE VALIDADO ANTERIORMENTE E BLOQUEADO PARA QUALQUER MUDANÇA NO COMPONENTE DE MENUS

            'INICIO 18/06/2024
            Dim AnoInicioCessacao As Integer = 0
            ' A blank or non-numeric box leaves AnoInicioCessacao at 0.
            If Trim(txtAnoInicioCessacao.Text) <> "" AndAlso IsNumeric(txtAnoInicioCessacao.Text) Then AnoInicioCessacao = CInt(txtAnoInicioCessacao.Text)
            'FIM 18/06/2024

            If ckbExportar.Checked Then
                'por mail
                Dim ServiceGES As New InovarServices.EXP_Pessoal_IGEFE.FicheiroIGEFEService
                ' The GesEdu login typed on screen is saved before sending, and PopulateForm loads
                ' it back the next time.
                ServiceGES.SaveDadosGesEdu(txtLoginGesEdu.Text, txtSenhaGesEdu.Text, UtilizadorLog)

                ' The tuple returned holds the error/report text, the success flag, the report
                ' bytes and the list of staff sent, in that order.
                _RelatorioExportacao = AgregadorExportacaoPessoalIgefe.EnviarFicheiros_V2(IdEscola, DataExp, VersaoSWComRevision, CInt(Exportacao.Codigo_EscolaAgrup), AnoSel, MesSel, Exportacao.AnoEscolar_Exportacao, chkPessoal.Checked, chkVencimentos.Checked, chkAssiduidade.Checked, chkTempoServico.Checked, DataIni, DataFim, lstCodVinculosIGEFE, chkCessacao.Checked, _NIFEscola, chkFichCessacaoFuncoes.Checked, AnoInicioCessacao, chkVencimentosProcessados.Checked, New List(Of Integer))
            Else
                ' Without sending, only the ZIP bytes are kept; MostraResultados both stores them
                ' in the LOG and offers them as a download.
                _ZipBytes = AgregadorExportacaoPessoalIgefe.GerarZip(IdEscola, DataExp, VersaoSWComRevision, CInt(Exportacao.Codigo_EscolaAgrup), AnoSel, MesSel, Exportacao.AnoEscolar_Exportacao, chkPessoal.Checked, chkVencimentos.Checked, chkAssiduidade.Checked, chkTempoServico.Checked, DataIni, DataFim, lstCodVinculosIGEFE, UtilizadorLog, chkCessacao.Checked, _NIFEscola, chkFichCessacaoFuncoes.Checked, AnoInicioCessacao, chkVencimentosProcessados.Checked)
            End If

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub
    ''' <summary>
    ''' On any error it shows the popup and returns, so in that case no LOG is written and the list
    ''' is not refreshed.
    ''' </summary>
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If ckbExportar.Checked Then
            'ENVIA POR MAIL
            If Trim(_RelatorioExportacao.Item1) <> "" Then Utils.OpenPopupErrosProgressBar(_RelatorioExportacao.Item1, "RELATÓRIO")
            ' For a send, the report text and bytes from the tuple fill the LOG's report-text and
            ' file fields, and its success flag and staff list are stored too.
            GravaExportacaoLOG_TudoOK_V2(IdExportacao, VersaoSWComRevision, True, _RelatorioExportacao.Item2, Nothing, _RelatorioExportacao.Item1, _RelatorioExportacao.Item3, NomeFichZIP, Utilizador, EnderecoIP, UtilizadorLog, _RelatorioExportacao.Item4)
        Else
            'Envia o ZIP
            GravaExportacaoLOG_TudoOK_V2(IdExportacao, VersaoSWComRevision, False, False, Nothing, "", _ZipBytes, NomeFichZIP, Utilizador, EnderecoIP, UtilizadorLog, Nothing)
            SendFile(_ZipBytes, NomeFichZIP)
        End If

        'MOSTRA POR BAIXO OS LOGS DA EXPORTAÇÃO
        Exportacao.Exportacao_LOG = sIGEFE.DaLOGExpIGEFE(IdExportacao)
        PreencheLOGExportacao()

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ExportacaoIGEFE()
        CallProgressBar()
    End Sub
    ''' <summary>
    ''' Reads the ZIP from a file path on disk; the V2 variant below takes bytes already in memory.
    ''' </summary>
    Private Sub GravaExportacaoLOG_TudoOK(IDExportacao As Integer, VersaoSoftware As String, EnviouFicheiro As Boolean, EnvioSucesso As Boolean, RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String, CaminhoFicheiroZIP As String, NomeFicheiroZIP As String, Utilizador As String, Ip As String, UtilizadorLog As String, LDTOPenviado As List(Of DTOExpPIGEFELogPessoalEnviado))
        Dim FICHEIRO_ZIP As Byte() = System.IO.File.ReadAllBytes(CaminhoFicheiroZIP)
        sIGEFE.GravaExportacaoIGEFELOG(IDExportacao, VersaoSoftware, EnviouFicheiro, EnvioSucesso, RelatorioEnvio, RelatorioEnvioFicheiro, FICHEIRO_ZIP, NomeFicheiroZIP, Ip, Utilizador, UtilizadorLog, LDTOPenviado, Me.txtCodigoEscola_Agrupamento.Text)
    End Sub
    Private Sub GravaExportacaoLOG_TudoOK_V2(IDExportacao As Integer, VersaoSoftware As String, EnviouFicheiro As Boolean, EnvioSucesso As Boolean, RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String, FicheiroZIP As Byte(), NomeficheiroZIP As String, Utilizador As String, Ip As String, UtilizadorLog As String, LDTOPenviado As List(Of DTOExpPIGEFELogPessoalEnviado))
        ' Both variants also store the school/group code currently shown in the text box.
        sIGEFE.GravaExportacaoIGEFELOG(IDExportacao, VersaoSoftware, EnviouFicheiro, EnvioSucesso, RelatorioEnvio, RelatorioEnvioFicheiro, FicheiroZIP, NomeficheiroZIP, Ip, Utilizador, UtilizadorLog, LDTOPenviado, Me.txtCodigoEscola_Agrupamento.Text)
    End Sub
#End Region

#End Region

#Region "OnLoad/OnShow"
    ''' <summary>
    ''' Inicio stays True while the combos are filled, so no change handler loads data before a user
    ''' picks a year and month.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        IdEscola = UserHelper.IDDaEscola
        _NIFEscola = UserHelper.EscolaNIFEscola
        UtilizadorLog = UserHelper.LogUtilizadorIP

        Dim ServiceGES As New InovarServices.EXP_Pessoal_IGEFE.FicheiroIGEFEService
        Dim tupDadosGes As Tuple(Of String, String) = ServiceGES.GetDadosGesEdu()

        txtLoginGesEdu.Text = tupDadosGes.Item1
        txtSenhaGesEdu.Text = tupDadosGes.Item2

        PreencheComboAnos()
        PreencheComboMeses()

        Inicio = False

        DefineAcesso()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "METODOS AUXILIARES DE VALIDACAO"
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        ' "Or" does not short-circuit, which is harmless here because each check only reads a
        ' property.
        If cmbAno.SelectedItem Is Nothing Or Inicio Then Exit Sub
        ' Selecting the year already handled does nothing, so the month and the loaded data are
        ' kept.
        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub

        cmbAno.Tag = cmbAno.SelectedValue
        LimpaRegistos()

        ' Clearing the month with Inicio set stops the month handler from loading data; resetting
        ' its Tag to -1000 lets the same month, picked again under the new year, count as a
        ' change.
        Inicio = True
        cmbMes.SelectedValue = -1
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
        Inicio = False
    End Sub
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or Inicio Then Exit Sub
        ' As with the year, reselecting the same month does not reload the data.
        If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub

        cmbMes.Tag = cmbMes.SelectedValue
        CalculaDadosExportacao(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
    End Sub
#End Region

#Region "METODOS AUXILIARES DE ACESSOS"
    Private Sub DefineAcesso()
        Dim item As InovarServices.DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) (x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo))

        ' Restrictions apply only to users who are not the Inovar type and have no full access;
        ' then BtEnviar is shown only with create permission. A missing profile entry changes
        ' nothing.
        If item IsNot Nothing AndAlso Not UserHelper.TipoUtilizadorProgramaInovar AndAlso Not item.AcessoTotal Then
            'Criar
            BtEnviar.Visible = item.PCriar
        End If
    End Sub
#End Region

    Private Sub BtEnviar_Click(sender As System.Object, e As System.EventArgs) Handles BtEnviar.Click
        If Exportacao Is Nothing Then Exit Sub

        ' Each failed check adds a line, so the user sees all problems at once; a leading line
        ' break is harmless because the text is trimmed before testing.
        Dim mensagem As String = ""
        If cmbAno.SelectedItem Is Nothing Then mensagem = "Ano inválido"
        If cmbMes.SelectedItem Is Nothing Then mensagem &= vbNewLine & "Mês inválido"
        If Trim(txtCodigoEscola_Agrupamento.Text) = "" Or txtCodigoEscola_Agrupamento.Text = "0" Then mensagem &= vbNewLine & "Código de Escola/Agrupamento inválido"
        If Not chkPessoal.Checked And Not chkAssiduidade.Checked And Not chkVencimentos.Checked And Not chkTempoServico.Checked And Not chkFichCessacaoFuncoes.Checked Then mensagem &= vbNewLine & "Não indicou nenhum Ficheiro"
        If Trim(mensagem) <> "" Then
            Utils.MostraMessageBox("Exportação", mensagem)
            Exit Sub
        End If

        'Fazer o Refresh da Infra
        Exportacao = sIGEFE.DaDadosExportacaoIGEFE(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Exportacao.Codigo_EscolaAgrup = Me.txtCodigoEscola_Agrupamento.Text 'DADOS DA EXPORTAÇÃO

        Dim Mensagemcerteza As String = "Gerar e Gravar Ficheiro(s) de Exportação para o IGEFE"
        If ckbExportar.Checked Then Mensagemcerteza = "Gerar e Enviar Ficheiro(s) de Exportação para o IGEFE"

        Dim MB As New MyYesOrNoMessageBox With {
                .TituloMensagem = "Exportação IGEFE",
                .ConteudoMensagem = Mensagemcerteza
            }
        ' The export starts only when the user confirms with Yes.
        AddHandler MB.BotaoSimClicked, AddressOf Me.ExportacaoIGEFE
        MB.ShowDialog()

    End Sub

    ''' <summary>
    ''' Checks staff service time for the selected year only; the month is not used.
    ''' </summary>
    Private Sub btValidacao_Click(sender As Object, e As EventArgs) Handles btValidacao.Click
        'Ano
        If cmbAno.SelectedItem Is Nothing Then
            MyMsg.W("Ano inválido.")
            Exit Sub
        End If
        ' Any year outside 2024 to 2027 is refused before any service call.
        If {2024, 2025, 2026, 2027}.Contains(CInt(cmbAno.SelectedValue)) = False Then 'Alterar o Ano em função do Software
            MyMsg.W("Ano inválido (apenas disponível para 2024, 2025, 2026 ou 2027).")
            Exit Sub
        End If

        _ErroBarraProgresso = ""
        _ValidadaoDocentesIGEFE.Clear()

        'Código da Escola ou Agrupamento
        If Trim(txtCodigoEscola_Agrupamento.Text) <> "" Then
            ' A code typed on screen takes precedence; otherwise the school's MISI code is used.
            _CodEscolaValidacao = txtCodigoEscola_Agrupamento.Text
        Else
            _CodEscolaValidacao = UserHelper.EscolaCodigoEscolaMISI  'Codigo de Instituição MISI (estes códigos são únicos)
        End If

        ' The key for the progress form includes the user and IP value from UserHelper.
        PBar = New FrmProgressBar("VALIDACAO_DOCENTES_IGEFE" & UserHelper.LogUtilizadorIP, True)
        PBar.SetTitle("Validação IGEFE")
        ' MostraResultadosValidacaoIGEFE is registered to run once the task ends, and shows either
        ' the errors or the results.
        PBar.Terminou(AddressOf MostraResultadosValidacaoIGEFE)

        Try
            PBar.RunTask(AddressOf GetValidacaoDocentes)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub GetValidacaoDocentes()
        ' Passes the progress form's report and min/max methods to the service, so it can move the
        ' bar while it runs.
        Dim prg As New ProgressReporter With {.OnReportProgress = AddressOf PBar.ReportProgress, .OnSetMinMax = AddressOf PBar.SetMinMaxProgressBar}

        Try
            ' On failure the previous list stays cleared, since btValidacao_Click emptied it
            ' before the run, and the error text is shown instead.
            _ValidadaoDocentesIGEFE = New InovarServices.Pessoal.IGEFEService().GetValidacoesTempoServico(_CodEscolaValidacao, CInt(_NIFEscola), CInt(cmbAno.SelectedValue), prg)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub MostraResultadosValidacaoIGEFE()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim frm As New JIGEFEValidPessoalDetails
        frm.PopulateForm(_ValidadaoDocentesIGEFE)
        frm.ShowDialog()
    End Sub
    Private Sub btListaFuncionarios_Click(sender As Object, e As EventArgs) Handles btListaFuncionarios.Click
        Dim frm As New JIGEFEPessoalExportar
        frm.PopulateForm()
        frm.ShowDialog()
    End Sub
    Private _ValidadaoDocentesIGEFE As New List(Of DTOIGEFEValidacaoPessoal)
    Private _CodEscolaValidacao As String = "" 'Código da Escola ou Agrupamento

    ''' <summary>
    ''' Runs synchronously, without the progress form, and returns either a message when nothing is
    ''' found or a PDF download.
    ''' </summary>
    Private Sub btValidador_Click(sender As Object, e As EventArgs) Handles btValidador.Click
        Dim mensagem As String = ""
        If cmbAno.SelectedItem Is Nothing Then mensagem = "Ano inválido"
        If cmbMes.SelectedItem Is Nothing Then mensagem &= vbNewLine & "Mês inválido"
        If Trim(mensagem) <> "" Then
            Utils.MostraMessageBox("Validação", mensagem)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim sValidIGEFE As New InovarServices.EXP_Pessoal_IGEFE.ValidadorIGEFEService
        Dim lValid As List(Of InovarServices.EXP_Pessoal_IGEFE.ValidadorIGEFEService.DTOValidadorIGEFE) = sValidIGEFE.ValidateDadosIGEFE(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))

        ' The cursor is reset before this early return, because the normal reset happens only at
        ' the end.
        If lValid.Count = 0 Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não existem situações a reportar.")
            Exit Sub
        End If

        'PREENCHE UM DATATABLE PARA GERAR O RELATÓRIO
        Dim dtValid As New DataTable
        dtValid.Columns.Add("Tipo", GetType(String))
        dtValid.Columns.Add("Processo", GetType(Integer))
        dtValid.Columns.Add("Nome", GetType(String))
        dtValid.Columns.Add("Observacoes", GetType(String))
        dtValid.AcceptChanges()

        For Each erro As InovarServices.EXP_Pessoal_IGEFE.ValidadorIGEFEService.DTOValidadorIGEFE In lValid
            ' Each finding becomes one row (type, process number, name, description), the shape
            ' the PDF report reads.
            dtValid.Rows.Add(erro._TipoErro, erro._Proceso, erro._Nome, erro._DescricaoErro)
        Next
        dtValid.AcceptChanges()

        'GERAR RELATÓRIO DE VALIDAÇÕES
        Dim strPdf As System.IO.Stream = ReportingHelper.GeraRelatorioErrosValidacoesMISI(dtValid, Me.cmbMes.GetItemText(Me.cmbMes.SelectedItem), CInt(Me.cmbAno.SelectedValue), "RELATÓRIO DE VALIDAÇÕES PRÉ-EXPORTAÇÃO IGEFE")
        SendFile(strPdf, "Erros_Validação_IGEFE.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ckbExportar_CheckedChanged(sender As Object, e As EventArgs) Handles ckbExportar.CheckedChanged
        ' The GesEdu login fields matter only when sending, since ProcessaDados reads and saves
        ' them only in that branch.
        GBGesEdu.Visible = ckbExportar.Checked
    End Sub
End Class

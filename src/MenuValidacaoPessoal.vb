' Runs the staff validation for the session's school and year, then shows each check's outcome as
' a button list with a detail pane for the chosen check. btValidar_Click copies the school and
' year values from UserHelper into fields and starts an async task that runs ValidaPessoal with
' MostraResultados as the follow-up. ValidaPessoal either fills LValidacao or stores the exception
' text in _ErroBarraProgresso, and MostraResultados shows that error or builds the buttons.
' Clicking a button dispatches on the check type to a detail tab, a progress-bar job, a dialog or
' a confirmation that rewrites family subsidy table rows. PopulateForm clears the view and applies
' the access rule.
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports TaskBarEx
Imports InovarMais.Core.Shared
Imports InovarServices
Imports System.Drawing

Public Class MenuValidacaoPessoal
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Set to True while PopulateForm runs and back to False when it ends.
    ''' </summary>
    Dim Inicio As Boolean = True

    Private _PKPessoal As Integer = 0
    Private _IDEScola As Integer = 0
    Private _AnoLetivo As Integer = 0
    Private _AnoLetTexto As String = ""
    Private _AnoCivil As Integer = 0
    ''' <summary>
    ''' Error text passed from the background work to the follow-up methods; an empty or
    ''' whitespace-only value means success, so it is reset before each run.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _UtilizInovar As Boolean = False
    Private _EscolaContinente As Boolean = False
    ''' <summary>
    ''' Replaced by each validation run and read again on every redraw, so toggling "show all" never
    ''' reruns the validation.
    ''' </summary>
    Dim LValidacao As New List(Of DTOValidadorPessoal)
    Dim _LDocentesCongelamento As New List(Of DTOTempoServicoCongelamento)
    ''' <summary>
    ''' Kept as a field because the progress callbacks built in GetCongelamentoProgressao forward to
    ''' it.
    ''' </summary>
    Dim PBar As FrmProgressBar
    Dim sVal As New ValidadorPessoalService()

    ''' <summary>
    ''' Grupo and NomeDescritivo also serve as the keys DefineAcesso uses to find the user's access
    ''' profile.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property


    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Validador"
        End Get
    End Property

    ''' <summary>
    ''' Shows the wait cursor while the view is cleared and access is applied, then restores the
    ''' default cursor.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        LimpaRegistos()

        DefineAcesso()

        Inicio = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears the title, hides the show-all toggle, and empties both the detail pane and the result
    ''' list, disposing each child control before removing it.
    ''' </summary>
    Private Sub LimpaRegistos()

        lblTitulo.Text = ""
        btMostrarTodosErros.Visible = False

        LimpaRegistosDetalheErro()

        For Each ctrl As Control In fllpResultadoValidacao.Controls
            ctrl.Dispose()
        Next
        fllpResultadoValidacao.Controls.Clear()

    End Sub

    Private Sub LimpaRegistosDetalheErro()

        For Each ctrl As Control In pnlDados.Controls
            ctrl.Dispose()
        Next
        pnlDados.Controls.Clear()
    End Sub

    Private Sub AbreProgressBar()

        _ErroBarraProgresso = ""

        ' ValidaPessoal is passed as the background work and MostraResultados as the step that
        ' follows it, and the error field is cleared first so an earlier failure cannot block
        ' these results.
        Me.StartAsyncTask(AddressOf ValidaPessoal, AddressOf MostraResultados, 300, "", Nothing)

    End Sub

    Private Sub ValidaPessoal()

        Try

            btMostrarTodosErros.Visible = False

            ' Uses the six values that btValidar_Click copied from the session before this task
            ' started.
            LValidacao = sVal.RunValidadorPessoal(_IDEScola, _AnoLetivo, _AnoLetTexto, _AnoCivil, _UtilizInovar, _EscolaContinente)


        Catch ex As Exception
            ' The exception is kept as full text rather than rethrown, so MostraResultados can
            ' show it in a popup.
            _ErroBarraProgresso = ex.ToString()

        Finally
            ' Inside Finally, so the task is marked finished whether the validation succeeds or
            ' throws.
            Me.SetAsyncTaskAsFinished()
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then

            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub

        End If

        ' "T" means the next toggle click shows all checks. The first view lists only checks that
        ' have staff attached.
        btMostrarTodosErros.Tag = "T"
        PreencheListaErros()

    End Sub

    Private Sub PreencheListaErros(Optional MostraTodos As Boolean = False)

        Me.Cursor = Cursors.WaitCursor

        LimpaRegistos()

        For Each erro As DTOValidadorPessoal In LValidacao

            ' A check is listed when showing all, or when it has at least one staff member. For
            ' example, a check with an empty Lista_Funcionarios appears only after the toggle.
            If MostraTodos OrElse erro.Lista_Funcionarios.Count <> 0 Then

                Dim btn As New Button

                btn.Text = erro.Descricao_Erro
                btn.AutoSize = False
                btn.Dock = DockStyle.Top
                btn.Height = 33
                btn.Width = fllpResultadoValidacao.Width

                btn.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
                btn.TextAlign = ContentAlignment.MiddleCenter
                btn.Font = lbAno.Font
                btn.Cursor = Cursors.Hand
                ' Failing checks get red, clickable buttons. Passing checks are green and
                ' disabled, so only failures open a detail view.
                If erro.Tem_Erro = True Then
                    btn.ForeColor = Color.Red
                Else
                    btn.ForeColor = Color.FromArgb(120, 173, 95)
                    btn.Enabled = False
                End If

                ' para distinguir as validações do IGEFE, coloca um fundo com cor amarela.


                If erro.Descricao_Erro.Contains("(IGEFE)") Then
                    btn.BackColor = Color.LightYellow
                End If

                ' The DTO travels in Tag so ClicouBotaoErro can recover the check's type and staff
                ' list from the sender.
                btn.Tag = erro

                AddHandler btn.Click, AddressOf ClicouBotaoErro
                fllpResultadoValidacao.Controls.Add(btn)
            End If


        Next

        btMostrarTodosErros.Visible = True

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Clears the detail pane, shows the clicked button's text in upper case as the title, then
    ''' picks a detail view by check type. Types with no case here leave the pane empty.
    ''' </summary>
    Private Sub ClicouBotaoErro(ByVal sender As Object, ByVal e As EventArgs)

        Me.Cursor = Cursors.WaitCursor

        LimpaRegistosDetalheErro()

        Dim btn As Button = DirectCast(sender, Button)
        lblTitulo.Text = UCase(btn.Text)

        Dim DTOVal As DTOValidadorPessoal = DirectCast(btn.Tag, DTOValidadorPessoal)

        Select Case DTOVal.Tipo_Erro

            Case TipoErroValidacaoPessoal.Agrupamento_Invalido_Funcionario, TipoErroValidacaoPessoal.Campo_Informacao_Incorreto_Docente _
                , TipoErroValidacaoPessoal.Dia_Nascimento_Invalido, TipoErroValidacaoPessoal.Deficientes_Sem_Deficiencia _
                , TipoErroValidacaoPessoal.Diferenca_Idade_Invalida, TipoErroValidacaoPessoal.Estado_Validacao_Abono_Incorreto _
                , TipoErroValidacaoPessoal.DescontosSegSocialInvalidos, TipoErroValidacaoPessoal.DescontoSegSocialHabilitacoesValida, TipoErroValidacaoPessoal.Funcionario_Abonos_Sem_Situação _
                , TipoErroValidacaoPessoal.Funcionario_Sem_Atividade, TipoErroValidacaoPessoal.Funcionarios_Casa_cheio, TipoErroValidacaoPessoal.Funcionarios_Sem_Categoria_Carreira _
                , TipoErroValidacaoPessoal.Funcionarios_Sem_IBAN, TipoErroValidacaoPessoal.Funcionarios_Sem_NISS, TipoErroValidacaoPessoal.Funcionarios_Sem_NIF _
                , TipoErroValidacaoPessoal.Funcionarios_tempo_Servico_Invalido_no_IGEFE, TipoErroValidacaoPessoal.Dados_Docente_Invalidos_IGEFE, TipoErroValidacaoPessoal.Funcionarios_CGA_SS_Erro _
                , TipoErroValidacaoPessoal.Idade_Maxima_Nao_Atingida, TipoErroValidacaoPessoal.Idade_Minima_Inferior, TipoErroValidacaoPessoal.LugaresIndevidosProf, TipoErroValidacaoPessoal.Mes_Invalido, TipoErroValidacaoPessoal.Mes_Nascimento_Invalido, TipoErroValidacaoPessoal.SS, TipoErroValidacaoPessoal.DocentesComQuotas,
                TipoErroValidacaoPessoal.DocentesComQuotasTipo, TipoErroValidacaoPessoal.GEOForaCampoObrigatorio, TipoErroValidacaoPessoal.GEOSemCampoObrigatorio, TipoErroValidacaoPessoal.Alteracao_Situacao_Pessoal_APOSAUTILIZACAO, TipoErroValidacaoPessoal.Alteracao_Situacao_Pessoal_ANTESAUTILIZACAO

                ' Every type in this case shares the general tab, which receives the type along
                ' with the staff list.
                Dim Tab = New TabValidacaoDadosGeral()


                Tab.PopulateForm(DTOVal.Lista_Funcionarios, DTOVal.Tipo_Erro)

                pnlDados.Controls.Add(Tab)

            Case TipoErroValidacaoPessoal.Formato_Codigo_Escola_Invalido_CGA

                Dim Tab = New TabValidacaoTempoServicoCodEscola()

                Tab.PopulateForm(DTOVal.Lista_Funcionarios)

                pnlDados.Controls.Add(Tab)

            ' Resets the shared error text and result list, then runs GetCongelamentoProgressao
            ' under a progress window whose completion calls MostraResultadosValidacaoIGEFE.
            Case TipoErroValidacaoPessoal.Tempo_Servico_a_congelar_IGEFE

                _ErroBarraProgresso = ""
                _LDocentesCongelamento.Clear()


                PBar = New FrmProgressBar("CONGELAMENTO_PROGRESSAO_" & UserHelper.LogUtilizadorIP, True)

                PBar.SetTitle("Tempo de Serviço")

                ' The completion handler is registered before RunTask starts the work.
                PBar.Terminou(AddressOf MostraResultadosValidacaoIGEFE)


                Try


                    PBar.RunTask(AddressOf GetCongelamentoProgressao)

                Catch ex As Exception

                    ' A failure while starting the task is kept in the same field the completion
                    ' handler checks.
                    _ErroBarraProgresso = ex.ToString()

                End Try


            Case TipoErroValidacaoPessoal.Validacao_horas_P_util

                Dim frm As JValidaAccaoHorasPUtil = New JValidaAccaoHorasPUtil
                frm.PopulateForm()

                frm.ShowDialog()

            Case TipoErroValidacaoPessoal.RetificarCategoriasSubFam
                ' The cursor is reset here because Exit Sub below skips the reset at the end of
                ' the method. The table rewrite runs only if the user clicks Yes.
                Me.Cursor = Cursors.Default


                Dim YesNobox = New MyYesOrNoMessageBox

                YesNobox.TituloMensagem = "Validador"
                YesNobox.ConteudoMensagem = "Corrigir a Tabela de Subsídio Familiar?"
                AddHandler YesNobox.BotaoSimClicked, AddressOf RetificaTabelaSubsidioFamiliar

                YesNobox.ShowDialog()

                Exit Sub

        End Select

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Connects the service's progress reports to PBar through a ProgressReporter. Any exception is
    ''' stored as text, not thrown, for MostraResultadosValidacaoIGEFE to show.
    ''' </summary>
    Private Sub GetCongelamentoProgressao()

        Dim ProgRep = New ProgressReporter()

        ProgRep.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        ProgRep.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)

        Try

            _LDocentesCongelamento = New TempoServicoService().GetDocentesTratarCongelamento(_AnoLetivo, ProgRep)

        Catch ex As Exception

            _ErroBarraProgresso = ex.ToString()

        End Try

    End Sub

    ''' <summary>
    ''' Shows the stored error if there is one. Otherwise it opens the recovery dialog with the
    ''' staff list GetCongelamentoProgressao loaded.
    ''' </summary>
    Private Sub MostraResultadosValidacaoIGEFE()

        If Trim(_ErroBarraProgresso) <> "" Then

            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub

        End If

        Dim frm As JRecuperacaoCongelamento = New JRecuperacaoCongelamento
        frm.PopulateForm(_LDocentesCongelamento)

        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' Copies the session values into fields before the async run starts, so the background
    ''' validation works on a fixed set of inputs.
    ''' </summary>
    Private Sub btValidar_Click(sender As Object, e As EventArgs) Handles btValidar.Click

        _IDEScola = UserHelper.IDDaEscola
        ' The year is taken from the first four characters of the year text. If they are not
        ' digits the year is left at 0 and the check below rejects it.
        Integer.TryParse(Mid(UserHelper.AnoLectivoTexto, 1, 4), _AnoLetivo)
        _AnoLetTexto = UserHelper.AnoLectivoTexto
        _AnoCivil = UserHelper.AnoCivilPrograma
        _UtilizInovar = UserHelper.TipoUtilizadorProgramaInovar
        ' _EscolaContinente is simply the negation of EscolaMultiMoeda.
        _EscolaContinente = Not UserHelper.EscolaMultiMoeda

        ' Or evaluates every operand, and any zero year or empty year text stops the run before
        ' the async task starts.
        If _AnoLetivo = 0 Or _AnoLetTexto = "" Or _AnoCivil = 0 Then

            Utils.MostraMessageBox("Validação", "Ano Civil/Letivo inválido(s).")
            Exit Sub

        End If

        AbreProgressBar()

    End Sub

    ''' <summary>
    ''' Switches between the full list and the filtered list, flipping Tag between "T" and "E" after
    ''' each redraw.
    ''' </summary>
    Private Sub btMostrarTodosErros_Click(sender As Object, e As EventArgs) Handles btMostrarTodosErros.Click

        If CStr(btMostrarTodosErros.Tag) = "T" Then
            PreencheListaErros(True)
            btMostrarTodosErros.Tag = "E"
        Else
            PreencheListaErros()
            btMostrarTodosErros.Tag = "T"
        End If

    End Sub

    ''' <summary>
    ''' Writes the log entry before checking the year, so it is written even when the year has no
    ''' correction and the user only sees "not available".
    ''' </summary>
    Private Sub RetificaTabelaSubsidioFamiliar()

        Call New TabelasGeraisService().SaveRegistoLOG(UserHelper.AnoCivilAtivoNaSessao, "RetificaTabelaSubsidioFamiliar", "Correu limpeza do ano " & (UserHelper.AnoCivilAtivoNaSessao) & "", Nothing, UserHelper.LogUtilizadorIP)

        Select Case UserHelper.AnoCivilAtivoNaSessao

            ' For 2014 and 2016, rows "1" to "4" are overwritten with year-specific values, and
            ' rows "5" and "6" are deleted.
            Case 2014

                Dim ano As Integer = 2014

                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", ano, 1, 2934.54, 140.76, 35.19, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", ano, 2934.55, 5869.08, 116.74, 29.19, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", ano, 5869.09, 8803.62, 92.29, 26.54, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", ano, 8803.63, 999999.99, 0, 0, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.DeleteValoresTabelaSubsidioFamiliar("('5', '6')", ano)

            Case 2016
                Dim ano As Integer = 2016

                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", ano, 1, 2934.54, 145.69, 36.42, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", ano, 2934.55, 5869.08, 120.26, 30.07, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", ano, 5869.09, 8803.62, 94.61, 27.21, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", ano, 8803.63, 999999.99, 0, 0, UserHelper.LogUtilizadorIP)
                InovarDal.DALPESSOAL.ActualizacoesFuncoes.DeleteValoresTabelaSubsidioFamiliar("('5', '6')", ano)

            ' For 2019, only row "6" is deleted.
            Case 2019

                InovarDal.DALPESSOAL.ActualizacoesFuncoes.DeleteValoresTabelaSubsidioFamiliar("('6')", 2019)

            ' Any other year ends here without the completion message.
            Case Else

                Utils.MostraMessageBox("Validador", "Funcionalidade não disponivel para este Ano Civil")
                Exit Sub

        End Select

        Utils.MostraMessageBox("Validador", "Retificação concluida")

    End Sub

#Region "Controlo de Acessos"

    ''' <summary>
    ''' Users whose TipoUtilizadorProgramaInovar is True keep the button as designed. For other
    ''' users, the profile whose menu and submenu match Grupo and NomeDescritivo decides through
    ''' AcessoTotal whether the Validate button is enabled.
    ''' </summary>
    Private Sub DefineAcesso()

        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim Perfil = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)

            Dim Acesso = Perfil.AcessoTotal

            btValidar.Enabled = Acesso

        End If

    End Sub

#End Region


End Class

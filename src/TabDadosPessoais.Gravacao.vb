' Collects and validates a staff member's personal-identification fields from this tab's controls
' and packs them into a DTODadosFuncIdentificacao. It also drives the district→municipality→parish
' combo cascade and postal-code and date checks, and offers administrator actions that either
' switch a record between Docente and Não Docente or copy the whole record as a new one of the
' other kind. Those actions run as chains of yes/no dialogs, where each Sim button's handler opens
' the next step. Shared state is _IdFuncionario (0 for a new record), the Inicio flag that mutes
' combo handlers, and Docente. The container is told of changes through the MudouComboBoxDocente
' and CopiouFichaDocenteNDocente events.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices


Partial Public Class TabDadosPessoais
    Inherits UserControlWithAnoLectivo

    Implements IConfigureAccess

    ''' <summary>
    ''' Parameterless signature matching the notification that CopiarFichaIdentificacao raises once
    ''' the copy has been saved and logged.
    ''' </summary>
    Public Delegate Sub CopiouFichaDocenteNDocenteEventHandler()
    ''' <summary>
    ''' Signature carrying one Boolean: cmbDocente passes True when the selected value is 1,
    ''' AlteraDocenteParaNaoDocente passes True and AlteraNaoDocenteParaDocente passes False.
    ''' </summary>
    Public Delegate Sub MudouComboBoxDocenteEventHandler(ByVal Docente As Boolean)

    ''' <summary>
    ''' Every check appends to one message, so the user sees all failures in a single dialog. Any
    ''' failure returns Nothing after the dialog is shown; otherwise a filled DTO is returned. No
    ''' save call is made here, and NIF is used only for the duplicate-name check.
    ''' </summary>
    Public Function SaveDadosPessoais(ByVal NIF As String) As DTODadosFuncIdentificacao
        'Validação de Campos
        Dim Erro As Boolean = False
        Dim IdsDoRelatorio As List(Of String)
        Dim MsgErro As New MyOKMessageBox With {.TituloMensagem = "Validação de Campos"}
        ' Display text of the chosen Docente item, left empty when nothing is selected, and passed
        ' to the duplicate-name check.
        Dim Tipo As String = ""
        If cmbDocente.SelectedItem IsNot Nothing Then
            Tipo = cmbDocente.GetItemText(cmbDocente.SelectedItem)
        End If

        If Trim(txtNome.Text) = "" Then
            MsgErro.ConteudoMensagem &= "Nome inválido." & vbCrLf
            Erro = True
        Else
            ' A blank name never reaches this service call; a True result blocks the save even
            ' when every other field is fine.
            If ServicoPessoal.VerificaNomeJaExiste(_IdFuncionario, txtNome.Text, NIF, Tipo, True) Then
                MsgErro.ConteudoMensagem &= "Nome já existe." & vbCrLf
                Erro = True
            End If
        End If

        If CmbSexo.SelectedItem Is Nothing Then
            MsgErro.ConteudoMensagem &= "Não indicou o Sexo." & vbCrLf
            Erro = True
        End If
        If cmbDocente.SelectedItem Is Nothing Then
            MsgErro.ConteudoMensagem &= "Campo Docente inválido." & vbCrLf
            Erro = True
        End If

        ' Defaults sent when an optional control is empty: 0 for keys and numbers, "" for text.
        ' The ID number defaults to "0", which the later check treats as not filled in.
        Dim _NumProc As Integer = 0
        Dim _Sexo As String = ""
        Dim _Docente As String = ""
        Dim _Estadocivil As Integer = 0
        Dim _TipoDocIdentificacao As Integer = 0
        Dim _NumeroDocIdentificacao As String = "0"
        Dim _DataEmissao As String = ""
        Dim _DataValidade As String = ""
        Dim _FK_ArquivoIdentificacao As Integer = 0
        Dim _FK_PaisNacionalidade As Integer = 0
        Dim _FK_DistritoNaturalidade As Integer = 0
        Dim _FK_ConcelhoNaturalidade As Integer = 0
        Dim _FK_FreguesiaNaturalidade As Integer = 0
        Dim _EnderecoEmail As String = ""
        Dim _CP4 As Integer = 0
        Dim _Morada As String = ""
        Dim _NumTelefone As String = ""
        Dim _NumTelemovel As String = ""
        Dim _FK_Utilizador_Resp As Integer = 0
        Dim _NotasGerais As String = ""
        Dim _FK_Utilizador_RespVenc As Integer = 0

        ' Implicit String-to-Integer conversion of the process text; for a new record the value is
        ' overwritten just below.
        _NumProc = txtProcesso.Text 'Não é necessário validar aqui o processo, pois já foi validado no Activate()
        ' A new record takes the last process number plus one, queried now, e.g. last 154 gives
        ' 155.
        If Me._IdFuncionario = 0 Then
            _NumProc = Me.ServicoPessoal.DaUltimoNumeroProcesso() + 1
        End If

        ' Only value 1 maps to "M"; any other value, e.g. 2, maps to "F".
        _Sexo = "F"
        If CInt(CmbSexo.SelectedValue) = 1 Then _Sexo = "M" '"Masculino"

        ' Value 1 gives "S", anything else "N". With no selection CInt(Nothing) is 0, so "N" is
        ' used, but the error above already blocks the save.
        _Docente = "N"
        If CInt(cmbDocente.SelectedValue) = 1 Then _Docente = "S"

        ' Each optional combo replaces its default only when an item is selected, so unselected
        ' ones send 0.
        If CmbTipoIdentificacao.SelectedItem IsNot Nothing Then
            _TipoDocIdentificacao = CmbTipoIdentificacao.SelectedValue
        End If
        If CmbEstadoCivil.SelectedItem IsNot Nothing Then
            _Estadocivil = CmbEstadoCivil.SelectedValue
        End If

        ' A blank or whitespace-only number leaves the "0" default in place.
        If Trim(TxtNumeroIdentificacao.Text) <> "" Then
            _NumeroDocIdentificacao = TxtNumeroIdentificacao.Text
        End If
        ' Dates are kept only if IsDate accepts the text; otherwise "" is sent with no message
        ' here, since the LostFocus handlers do the date checks.
        If IsDate(TxtDataEmissao.Text) Then
            _DataEmissao = TxtDataEmissao.Text
        End If
        If IsDate(TxtDataValidade.Text) Then
            _DataValidade = TxtDataValidade.Text
        End If
        If CmbArquivoIdentificacao.SelectedItem IsNot Nothing Then
            _FK_ArquivoIdentificacao = CmbArquivoIdentificacao.SelectedValue
        End If
        If CmbNacionalidade.SelectedItem IsNot Nothing Then
            _FK_PaisNacionalidade = CmbNacionalidade.SelectedValue
        End If
        If CmbDistrito.SelectedItem IsNot Nothing Then
            _FK_DistritoNaturalidade = CmbDistrito.SelectedValue
        End If
        If CmbConcelho.SelectedItem IsNot Nothing Then
            _FK_ConcelhoNaturalidade = CmbConcelho.SelectedValue
        End If
        If CmbFreguesia.SelectedItem IsNot Nothing Then
            _FK_FreguesiaNaturalidade = CmbFreguesia.SelectedValue
        End If

        ' The ID checks are chained: a missing type reports only that, a missing number reports
        ' only that, and the duplicate and checksum checks run only when both are present.
        If CmbTipoIdentificacao.SelectedItem Is Nothing Then
            MsgErro.ConteudoMensagem &= "Tem que escolher um Tipo de Identificação." & vbCrLf
            Erro = True
        ElseIf _NumeroDocIdentificacao = "0" Or TxtNumeroIdentificacao.Text = "" Then
            MsgErro.ConteudoMensagem &= "Tem que preencher o Número de Identificação." & vbCrLf
            Erro = True
        Else
            'Validar se BI já existe
            IdsDoRelatorio = Me.ServicoPessoal.VerificaBIJaExiste(_IdFuncionario, _NumeroDocIdentificacao, _Docente, True)
            ' Each returned string goes on its own line under the heading, e.g. two matches give
            ' two lines; the check also receives the Docente code.
            If IdsDoRelatorio.Count > 0 Then
                MsgErro.ConteudoMensagem &= "Número de Identificação em uso:" & vbCrLf & String.Join(vbCrLf, IdsDoRelatorio) & vbCrLf
                Erro = True
            End If
            ' Checksum validation runs only when EscolaMultiMoeda is off, and only for type 1 (BI)
            ' and type 6 (CC); any other type gets no format check.
            If Not UserHelper.EscolaMultiMoeda Then ' Escolas nacionais validam CC e BI
                Dim TipoIdentificacao As Integer = CInt(CmbTipoIdentificacao.SelectedValue)
                Dim ServicoValidador = New ValidadorPessoalService()
                If TipoIdentificacao = 1 Then 'BI
                    If Not ServicoValidador.VerificarSeBIValidoECalculaDigito(TxtNumeroIdentificacao.Text) Then
                        MsgErro.ConteudoMensagem &= "Número de Identificação não é válido." & vbCrLf
                        Erro = True
                    End If
                ElseIf TipoIdentificacao = 6 Then 'CC
                    If Not ServicoValidador.ValidaCC(TxtNumeroIdentificacao.Text) Then
                        MsgErro.ConteudoMensagem &= "Número de Identificação não é válido." & vbCrLf
                        Erro = True
                    End If
                End If
            End If
        End If

        ' Returns before the address and contact fields are read; callers must treat Nothing as
        ' "do not save".
        If Erro Then
            MsgErro.ShowDialog()
            Return Nothing
        End If

        ' Address, phones, email and notes are copied only when non-blank; otherwise their ""
        ' defaults are sent.
        If Trim(TxtMorada.Text) <> "" Then _Morada = TxtMorada.Text
        'TxtCP4.Text e TxtCP3.Text - Validam-se no LostFocus
        Dim ListaCodigoPostal As List(Of String) = Me.ServicoUtil.ValidaCodigoPostal(TxtCP4.Text, TxtCP3.Text, TxtCPLocalidade.Text)
        ' Only the first element of the postal-code result is used, converted implicitly to
        ' Integer. An empty result leaves _CP4 at 0, and the save goes ahead with no message.
        If ListaCodigoPostal.Count > 0 Then _CP4 = ListaCodigoPostal.Item(0)
        If Trim(TxtTelefone.Text) <> "" Then _NumTelefone = TxtTelefone.Text
        If Trim(TxtTelemovel.Text) <> "" Then _NumTelemovel = TxtTelemovel.Text
        If Trim(TxtEmail.Text) <> "" Then _EnderecoEmail = TxtEmail.Text
        If Trim(txtObservacoes.Text) <> "" Then _NotasGerais = txtObservacoes.Text
        If CmbFuncionarioResponsavel.SelectedItem IsNot Nothing Then
            _FK_Utilizador_Resp = CmbFuncionarioResponsavel.SelectedValue
        End If
        If CmbFuncRespVencimentos.SelectedItem IsNot Nothing Then
            _FK_Utilizador_RespVenc = CmbFuncRespVencimentos.SelectedValue
        End If

        ' Positional constructor, so argument order must match it exactly. The literal 0 after the
        ' email is fixed. Several text boxes (archive, mecanográfico, birth date, institutional
        ' fields, filiação) are passed raw, without the blank filtering applied above.
        Dim DTOIdentificacao As New DTODadosFuncIdentificacao(_IdFuncionario, _NumProc, txtNumeroArquivo.Text, _
                                        txtNumMecanografico.Text, txtNome.Text, _Sexo, _Docente, TxtDataNascimento.Text,
                                        _Estadocivil, _TipoDocIdentificacao, _NumeroDocIdentificacao, _DataEmissao,
                                        _DataValidade,
                                        ChkNaoAplicavel.Checked, _FK_ArquivoIdentificacao, _FK_PaisNacionalidade,
                                        _FK_DistritoNaturalidade,
                                        _FK_ConcelhoNaturalidade, _FK_FreguesiaNaturalidade, _Morada, _CP4, _NumTelefone,
                                        _NumTelemovel,
                                        _EnderecoEmail, 0, _FK_Utilizador_Resp, _NotasGerais, chkExpMunicipio.Checked,
                                        txtNumFuncMunicipio.Text, txtCentroCustosPOC.Text, txtTelemovelInst.Text, txtEmailInst.Text, txtNumBenefSistemaSaude.Text, chkExpSIGA.Checked,
                                        chkExportarIGEFE.Checked,
                                        _FK_Utilizador_RespVenc, txtFiliacao1.Text, txtFiliacao2.Text)


        ' The DTO reflects the controls at this moment; the number for a new record was taken from
        ' the service during this call.
        Return DTOIdentificacao
    End Function
    ''' <summary>
    ''' True only when the institutional email is non-blank and differs from the value held in
    ''' Identificacao. Clearing the field therefore reports False, not a change.
    ''' </summary>
    Public Function EmailInstitucionalFoiAlterado() As Boolean
        Return (Not String.IsNullOrWhiteSpace(txtEmailInst.Text)) AndAlso Not Identificacao._EmailInstitucional = txtEmailInst.Text
    End Function

    ''' <summary>
    ''' First link of the cascade: loading municipalities changes CmbConcelho, whose handler then
    ''' loads parishes.
    ''' </summary>
    Private Sub CmbDistrito_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbDistrito.SelectedValueChanged

        ' Inicio mutes the cascade while the form is being filled. Or evaluates both sides, which
        ' is harmless here.
        If CmbDistrito.SelectedItem Is Nothing Or Inicio Then Exit Sub

        CarregaComboConcelhos(CmbDistrito.SelectedValue)

    End Sub
    ''' <summary>
    ''' Second link: reloads parishes for the chosen municipality, under the same Inicio and
    ''' empty-selection guard.
    ''' </summary>
    Private Sub CmbConcelho_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbConcelho.SelectedValueChanged

        If CmbConcelho.SelectedItem Is Nothing Or Inicio Then Exit Sub

        CarregaComboFreguesias(CmbConcelho.SelectedValue)

    End Sub

    ''' <summary>
    ''' Enter and LostFocus both call the same validators, so one edit can be validated twice.
    ''' </summary>
    Private Sub TxtCP4_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles TxtCP4.EnterKeyDown
        ValidaCP4()
    End Sub
    Private Sub TxtCP3_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles TxtCP3.EnterKeyDown
        ValidaCP3()
    End Sub

    ''' <summary>
    ''' Changes to an existing record's kind go through lblDocente instead of this combo.
    ''' </summary>
    Private Sub cmbDocente_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDocente.SelectedValueChanged
        If cmbDocente.SelectedItem Is Nothing Or Inicio Then Exit Sub
        ' A new record's category chosen: the record's tabs of that kind.
        If _IdFuncionario = 0 Then RaiseEvent MudouComboBoxDocente(CInt(cmbDocente.SelectedValue) = 1)
    End Sub

#Region "VALIDAÇÃO DE CAMPOS"
    ''' <summary>
    ''' Field checks run on focus loss, separately from the checks in SaveDadosPessoais.
    ''' </summary>
    Private Sub TxtCP3_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCP3.LostFocus
        ValidaCP3()
    End Sub
    Private Sub TxtCP4_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCP4.LostFocus
        ValidaCP4()
    End Sub
    Private Sub TxtDataNascimento_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDataNascimento.LostFocus
        ' The three date boxes share one helper, each with its own label and the same True flag.
        Utils.ValidaDatasCaixas("Data Nascimento", TxtDataNascimento, True)
    End Sub
    Private Sub TxtDataEmissao_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDataEmissao.LostFocus
        Utils.ValidaDatasCaixas("Data Emissão BI", TxtDataEmissao, True)
    End Sub
    Private Sub TxtDataValidade_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDataValidade.LostFocus
        Utils.ValidaDatasCaixas("Data Validade BI", TxtDataValidade, True)
    End Sub
#End Region

#Region "PROCURAR LOCALIDADE"
    ''' <summary>
    ''' The search dialog starts from the current postal-code values. The handler is attached before
    ''' ShowDialog, so a chosen code is written back through InsereCodigoPostal.
    ''' </summary>
    Private Sub btProcurarLocalidade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btProcurarLocalidade.Click
        Dim x As New JLocalidades With {.ValorCP4 = TxtCP4.Text, .ValorCP3 = TxtCP3.Text, .ValorLocalidade = TxtCPLocalidade.Text}
        x.PopulateForm()
        AddHandler x.EscolheuCodigoPostal, AddressOf InsereCodigoPostal
        x.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ID argument is ignored; CP4 is written into the text box by implicit Integer-to-String
    ''' conversion.
    ''' </summary>
    Private Sub InsereCodigoPostal(ByVal ID As Integer, ByVal CP4 As Integer, ByVal CP3 As String, ByVal Localidade As String)
        TxtCP4.Text = CP4
        TxtCP3.Text = CP3
        TxtCPLocalidade.Text = Localidade
    End Sub
#End Region

    ''' <summary>
    ''' Requires an administrator, an existing record and no municipal portal. Each branch needs two
    ''' confirmations before the service call.
    ''' </summary>
    Private Sub lblDocente_DoubleClick(sender As Object, e As EventArgs) Handles lblDocente.DoubleClick
        If UserHelper.TipoUtilizadorProgramaAdministrador AndAlso _IdFuncionario <> 0 AndAlso Not UserHelper.PortalMunicipio Then
            If Docente Then
                Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Docente", .ConteudoMensagem = "Alterar este Docente para Não Docente?"}
                AddHandler MsgBoxYS.BotaoSimClicked, AddressOf VerificaAlteraDocente
                MsgBoxYS.ShowDialog()
            Else
                Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Não Docente", .ConteudoMensagem = "Alterar este Não Docente para Docente?"}
                AddHandler MsgBoxYS.BotaoSimClicked, AddressOf VerificaAlteraNaoDocente
                MsgBoxYS.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Second confirmation for the Docente→Não Docente switch; only its Sim button reaches the
    ''' update.
    ''' </summary>
    Private Sub VerificaAlteraDocente()
        Dim Texto As String = "Atenção!" & vbCrLf &
                              "Ao efectuar esta alteração irá perder alguns dados do Docente." & vbCrLf & vbCrLf &
                              " - Pretende continuar?"
        Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Confirmação", .ConteudoMensagem = Texto}
        AddHandler MsgBoxYS.BotaoSimClicked, AddressOf AlteraDocenteParaNaoDocente
        MsgBoxYS.ShowDialog()
    End Sub
    ''' <summary>
    ''' Mirror of VerificaAlteraDocente for the Não Docente→Docente switch.
    ''' </summary>
    Private Sub VerificaAlteraNaoDocente()
        Dim Texto As String = "Atenção!" & vbCrLf &
                              "Ao efectuar esta alteração irá perder alguns dados do Não Docente." & vbCrLf & vbCrLf &
                              " - Pretende continuar?"
        Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Confirmação", .ConteudoMensagem = Texto}
        AddHandler MsgBoxYS.BotaoSimClicked, AddressOf AlteraNaoDocenteParaDocente
        MsgBoxYS.ShowDialog()
    End Sub
    ''' <summary>
    ''' The audit text is a direction prefix plus a user name built from the caller's IP.
    ''' Strings.Left keeps at most 50 characters, e.g. a 60-character name after the 11-character
    ''' prefix is cut to 50 in total.
    ''' </summary>
    Private Sub AlteraDocenteParaNaoDocente()
        Me.Cursor = Cursors.WaitCursor
        Dim UtilizadorAlterou As String = "DOC»NDOC - " & Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context))
        ' "N" is the target kind; the event is raised only after this call returns.
        ServicoPessoal.UpdateDocenteToNaoDocente_NaoDocenteToDocente(_IdFuncionario, "N", Strings.Left(UtilizadorAlterou, 50))
        RaiseEvent MudouComboBoxDocente(True)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirror of AlteraDocenteParaNaoDocente: target "S", prefix "NDOC»DOC - ", and the event
    ''' carries False.
    ''' </summary>
    Private Sub AlteraNaoDocenteParaDocente()
        Me.Cursor = Cursors.WaitCursor
        Dim UtilizadorAlterou As String = "NDOC»DOC - " & Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context))
        ServicoPessoal.UpdateDocenteToNaoDocente_NaoDocenteToDocente(_IdFuncionario, "S", Strings.Left(UtilizadorAlterou, 50))
        RaiseEvent MudouComboBoxDocente(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gated on administrator and existing record, with no municipal-portal check. Both branches
    ''' lead to the same confirmation, and the direction is decided later from Docente.
    ''' </summary>
    Private Sub lblProcesso_DoubleClick(sender As Object, e As EventArgs) Handles lblProcesso.DoubleClick
        If UserHelper.TipoUtilizadorProgramaAdministrador AndAlso _IdFuncionario <> 0 Then
            If Docente Then
                Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Docente", .ConteudoMensagem = "Criar nova ficha deste Docente como Não Docente?"}
                AddHandler MsgBoxYS.BotaoSimClicked, AddressOf VerificaCopiarFichaIdentificacao
                MsgBoxYS.ShowDialog()
            Else
                Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Não Docente", .ConteudoMensagem = "Criar nova ficha deste Não Docente como Docente?"}
                AddHandler MsgBoxYS.BotaoSimClicked, AddressOf VerificaCopiarFichaIdentificacao
                MsgBoxYS.ShowDialog()
            End If
        End If
    End Sub
    Private Sub VerificaCopiarFichaIdentificacao()
        Dim Texto As String = "Atenção!" & vbCrLf &
                              "Confirma a criação da nova Ficha?"
        Dim MsgBoxYS As New MyYesOrNoMessageBox With {.TituloMensagem = "Confirmação", .ConteudoMensagem = Texto}
        AddHandler MsgBoxYS.BotaoSimClicked, AddressOf CopiarFichaIdentificacao
        MsgBoxYS.ShowDialog()
    End Sub
    ''' <summary>
    ''' Copies the whole record as the other kind. Every copied row's key is set to 0, the same
    ''' value this control uses for a new record, and everything is sent in one GravaPessoal call.
    ''' </summary>
    Private Sub CopiarFichaIdentificacao()
        Me.Cursor = Cursors.WaitCursor

        Dim NovoTipo As String = ""

        ' The full record is read for the program's civil year; its single-object DTOs are reused
        ' as read.
        Dim DtoLeFunc As DTOLeFuncionario = Me.ServicoPessoal.LeDadosFuncionarioIdentificacao(_IdFuncionario, UserHelper.AnoCivilPrograma)

        If Docente Then
            NovoTipo = "N"
        Else
            NovoTipo = "S"
        End If


        ' NumContribuinte goes through CInt. If a record of the new kind already has this NIF, the
        ' copy stops. The cursor is reset first because Exit Sub skips the reset at the end.
        If Me.ServicoPessoal.VerificaNIFJaExiste(_IdFuncionario, CInt(DtoLeFunc.DTO_DadosFuncFiscaisBancarios.NumContribuinte), NovoTipo, True) Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", "Já existe uma ficha criada")
            Exit Sub
        End If

        DtoLeFunc.DTO_DadosFuncIdentificacao.PK_Pessoal = 0
        DtoLeFunc.DTO_DadosFuncIdentificacao.Docente = NovoTipo
        ' The new process number is the last one plus one, and the archive number is set to the
        ' same value, e.g. last 154 gives 155 for both.
        DtoLeFunc.DTO_DadosFuncIdentificacao.NumProc = Me.ServicoPessoal.DaUltimoNumeroProcesso() + 1
        DtoLeFunc.DTO_DadosFuncIdentificacao.NumArquivo = DtoLeFunc.DTO_DadosFuncIdentificacao.NumProc

        Dim ListaDtoHabilitacoesPessoal As List(Of DTOHabilitacoesPessoal) = Me.ServicoPessoal.DaListaHabilitacoesPessoal(_IdFuncionario)
        For Each DTOHabilitacoesPessoal As DTOHabilitacoesPessoal In ListaDtoHabilitacoesPessoal
            DTOHabilitacoesPessoal.PK_PessoalHabilitacao = 0
        Next

        Dim ListaDtoEstagiosPessoal As List(Of DTOEstagiosPessoal) = Me.ServicoPessoal.DaListaEstagiosPessoal(_IdFuncionario)
        For Each DTOEstagiosPessoal As DTOEstagiosPessoal In ListaDtoEstagiosPessoal
            DTOEstagiosPessoal.PK_PessoalEstagio = 0
        Next

        ' Escalões are read only for the record's current professional category.
        Dim ListaDtoEscaloesPessoal As List(Of DTOEscaloesPessoal) = Me.ServicoPessoal.DaListaEscaloesPessoalExistente(_IdFuncionario, DtoLeFunc.DTO_DadosFuncSitProfissional.FK_CategoriaProfissional)
        For Each DTOEscaloesPessoal As DTOEscaloesPessoal In ListaDtoEscaloesPessoal
            DTOEscaloesPessoal.PK_PessoalEscalao = 0
        Next

        ' Cargos and tempo de serviço are passed as new empty lists, so none of the original's
        ' rows of these two kinds are included.
        Dim ListaDtoPessoalCargos As List(Of DTOPessoalCargos) = New List(Of DTOPessoalCargos)

        Dim ListaDtoPessoalDescontos As List(Of DTOPessoalDescontos) = Me.ServicoPessoal.DaListaPessoalDescontos(_IdFuncionario, False)
        For Each DTOPessoalDescontos As DTOPessoalDescontos In ListaDtoPessoalDescontos
            DTOPessoalDescontos.PK_PessoalDesconto = 0
        Next

        Dim ListaDtoPessoalTempoServico As List(Of DTOPessoalTempoServico) = New List(Of DTOPessoalTempoServico)
        Dim ListaDtoPessoalAccaoFormacao As List(Of DTOPessoalAccaoFormacao) = Me.ServicoPessoal.DaListaPessoalAccaoFormacao(_IdFuncionario)
        For Each DTOPessoalAccaoFormacao As DTOPessoalAccaoFormacao In ListaDtoPessoalAccaoFormacao
            DTOPessoalAccaoFormacao.PK_RegBioAccaoFormacao = 0
        Next

        Dim ListaDtoPessoalDescendents As List(Of DTOPessoalDescendentes) = Me.ServicoPessoal.DaListaPessoalDescendentes(_IdFuncionario)
        For Each DTOPessoalDescendentes As DTOPessoalDescendentes In ListaDtoPessoalDescendents
            DTOPessoalDescendentes.PK_PessoalDescendentes = 0
        Next

        ' The evaluation lists come from separate PessoalServiceNew instances, not ServicoPessoal.
        Dim ListaDtoPessoalAvalDesempenho As List(Of DTOPessoalAvalDesempenho) = New PessoalServiceNew().GetPessoalAvaliacaoDesempenho(_IdFuncionario)
        For Each DTOPessoalAvalDesempenho As DTOPessoalAvalDesempenho In ListaDtoPessoalAvalDesempenho
            DTOPessoalAvalDesempenho._PKPessoalAvalDesempenho = 0
        Next
        Dim ListaDtoPessoalAvalDesempAulasObs As List(Of DTOPessoalAvalDesempAulasObs) = New PessoalServiceNew().GetPessoalAvaliacaoDesempAulasOBS(_IdFuncionario)
        For Each DTOPessoalAvalDesempAulasObs As DTOPessoalAvalDesempAulasObs In ListaDtoPessoalAvalDesempAulasObs
            DTOPessoalAvalDesempAulasObs._PKPessoalAulaOBS = 0
        Next

        ' The single-object DTOs (situação profissional, fiscal, cessação and the others) keep
        ' their values as read; only the identification key and the list keys were reset above.
        Me.ServicoPessoal.GravaPessoal(DtoLeFunc.DTO_DadosFuncIdentificacao, ListaDtoHabilitacoesPessoal, _
                                       ListaDtoEstagiosPessoal, _
                                      DtoLeFunc.DTO_DadosFuncSitProfissional, _
                                      ListaDtoEscaloesPessoal, _
                                      DtoLeFunc.DTO_DadosFuncActivProfissional, _
                                      ListaDtoPessoalCargos, _
                                      DtoLeFunc.DTO_DadosFuncFiscaisBancarios, _
                                      ListaDtoPessoalDescontos, _
                                      DtoLeFunc.DTO_DadosFuncCessacaoFuncoes, _
                                      ListaDtoPessoalTempoServico, _
                                      ListaDtoPessoalAccaoFormacao, _
                                      ListaDtoPessoalDescendents, _
                                      DtoLeFunc.DTO_DadosFuncSubFamiliar, _
                                      DtoLeFunc._DtoMaterialEscola, _
                            UserHelper.LogUtilizadorIP, ListaDtoPessoalAvalDesempenho, DtoLeFunc._DTOPessoalTempoServRecuperacao, ListaDtoPessoalAvalDesempAulasObs)

        Dim ServicoTabGerais As New TabelasGeraisService()
        ' The log names the source key and the new kind letter, e.g. "Copiou a Ficha do PK_Pessoal
        ' '42' para 'N'".
        ServicoTabGerais.SaveRegistoLOG(UserHelper.AnoCivilPrograma, "COPIOU FICHA DOCENTE/NÃO DOCENTE", "Copiou a Ficha do PK_Pessoal '" & _IdFuncionario & "' para '" & NovoTipo & "'", Nothing, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default
        ' Raised after the cursor is restored.
        RaiseEvent CopiouFichaDocenteNDocente()
    End Sub
    ''' <summary>
    ''' Profiles are not applied to the Inovar user type or in the municipal portal. A read-only
    ''' profile without full access disables the whole control.
    ''' </summary>
    Private Sub DefineAcesso()
        ' The lookup takes the first profile matching Grupo and NomeDescritivo. No match leaves
        ' the control enabled, and this code never re-enables it.
        If Not UserHelper.TipoUtilizadorProgramaInovar AndAlso Not UserHelper.PortalMunicipio Then
            Dim Permissao As configuracaodeAcesso

            'Obter permissões
            Permissao = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            'Aplicar as permissões
            If Permissao IsNot Nothing AndAlso Permissao.AcessoTotal = False AndAlso Permissao.SoLeitura Then
                'Verificar apenas a leitura.
                Me.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the key, the kind and the current name. Its Associou event hides the
    ''' button.
    ''' </summary>
    Private Sub btUtilizador_Click(sender As Object, e As EventArgs) Handles btUtilizador.Click
        Dim x As New JAssociarUtilizador()
        AddHandler x.Associou, AddressOf AssociouUtilizador
        x.PopulateForm(_IdFuncionario, Docente, txtNome.Text)
        x.ShowDialog()
    End Sub

    Private Sub AssociouUtilizador()
        ' Nothing in this file makes the button visible again.
        CType(Me.btUtilizador, Control).Visible = False
    End Sub
End Class

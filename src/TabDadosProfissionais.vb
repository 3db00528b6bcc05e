' Shows and edits a staff member's professional data on one tab: the reason and date their
' functions ended, the digital-school kit record, and child controls for qualifications, schedule
' and IRS/pay position. Callers set CessacaoFuncoes, DadosIRS and DadosAtiv before calling
' PopulateForm, which reads them. PopulateForm fills the combos, pushes data into the child
' controls, and applies access rules last. Edits are collected through SaveCessacao and
' SaveEscolaDigital, which show a message and return Nothing when validation fails. Change signals
' from the child controls are relayed outward as ColocaBotaoGravarVermelho.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsHelper

Public Class TabDadosProfissionais
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess
    ''' <summary>
    ''' Supplies the lookup table of cessation reasons loaded into cmbCessacao.
    ''' </summary>
    Private sCombo As New ComboBoxService

    ''' <summary>
    ''' Together with NomeDescritivo, this is the key DefineAcesso uses to find this tab's entry in
    ''' the user's permission list.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Profissional"
        End Get
    End Property

    ''' <summary>
    ''' Raised, with nothing added, whenever one of the child data controls raises its own
    ''' ColocaBotaoGravarVermelho.
    ''' </summary>
    Public Event ColocaBotaoGravarVermelho()
    <System.ComponentModel.Browsable(False)>
    Public Property CessacaoFuncoes As DTODadosFuncCessacaoFuncoes
    <System.ComponentModel.Browsable(False)>
    Public Property DadosIRS As DTODadosFuncSitProfissional
    <System.ComponentModel.Browsable(False)>
    Public Property DadosAtiv As DTODadosFuncActivProfissional
    ''' <summary>
    ''' Set to True on entry to PopulateForm and back to False once it finishes.
    ''' </summary>
    Private _Inicio As Boolean = True

    ' Alterado para prevencao de erros - 23/11/2015
    Private _dtoMaterialEscola As DTOPessoalMaterialEscola = Nothing
    ''' <summary>
    ''' Kept so that SaveEscolaDigital updates and returns the same kit DTO that was loaded, rather
    ''' than building a new one.
    ''' </summary>
    Private _dtoIGEFE As DTOIGEFEValidacaoPessoa = Nothing
    ''' <summary>
    ''' CessacaoFuncoes must be set beforehand, because the With block below reads its members
    ''' without checking it. DadosAtiv and DadosIRS are handed on to child controls as they are.
    ''' </summary>
    Public Sub PopulateForm(ByVal IDFuncionario As Integer,
                            ByVal Docente As Boolean,
                            dtoMaterialEscola As DTOPessoalMaterialEscola,
                            dtoIGEFE As DTOIGEFEValidacaoPessoa)
        _Inicio = True

        ' Alterado para prevencao de erros - 23/11/2015
        _dtoMaterialEscola = dtoMaterialEscola
        _dtoIGEFE = dtoIGEFE
        ' An empty DTO stands in when none is given, so the field reads below and the later
        ' SaveEscolaDigital always have an object to work on.
        If _dtoMaterialEscola Is Nothing Then
            _dtoMaterialEscola = New DTOPessoalMaterialEscola(Nothing, Nothing, "", Nothing, "", "")
        End If

        ' Only teachers see the schedule and the digital-school group, and the qualifications
        ' panel grows from 85 to 154 to fill the freed space.
        If Docente = True Then
            Me.DadosHorario1.Visible = True
            Me.DadosHabilitacoesProfissionalizacao2.Height = 154
            Me.GBProgramaEscolaDigital.Visible = True
        Else
            Me.DadosHorario1.Visible = False
            Me.DadosHabilitacoesProfissionalizacao2.Height = 85
            Me.GBProgramaEscolaDigital.Visible = False

        End If

        Me.txtDataCessecao.Text = ""
        Me.txtObservacoesCessacao.Text = ""
        Call populatecomboCessacao()
        Call populatecomboEscolaDigital()
        ' The combo must be filled first, so that this selected value can match one of its rows.
        Me.CmbKitEscolaDigital.SelectedValue = _dtoMaterialEscola._BeneficiaMaterial
        Me.txtDataRecebeuKit.Text = _dtoMaterialEscola._DataRecebeuMaterial
        Me.txtDataDevolveuKit.Text = _dtoMaterialEscola._DataEntregouMaterial
        ' The IGEFE start date is forwarded only for teachers, and only when it parses as a date;
        ' otherwise the child receives an empty string.
        Dim IGEFEDataInicioEscalao As String = ""
        If Docente = True AndAlso _dtoIGEFE IsNot Nothing AndAlso _dtoIGEFE._DataInicioEscalao <> "" AndAlso IsDate(_dtoIGEFE._DataInicioEscalao) Then
            IGEFEDataInicioEscalao = _dtoIGEFE._DataInicioEscalao
        End If
        DadosHabilitacoesProfissionalizacao2.PopulateForm(IDFuncionario, Docente, IGEFEDataInicioEscalao)
        DadosHorario1.PopulateForm(DadosAtiv, Docente)
        ' DadosIRS is assigned before the child's PopulateForm so that the call can use it.
        DadosIrsPosicaoRemuneratoria1.DadosIRS = DadosIRS

        DadosIrsPosicaoRemuneratoria1.PopulateForm(IDFuncionario, Docente, _dtoIGEFE)

        ' A non-zero FK_MotivoCessacaoFuncao is used directly. For reasons 2 and 3 the notes come
        ' from the exoneration or retirement text instead of the general description.
        With CessacaoFuncoes()
            If .FK_MotivoCessacaoFuncao <> 0 Then
                Me.cmbCessacao.SelectedValue = .FK_MotivoCessacaoFuncao
                Me.txtDataCessecao.Text = .Data_CessacaoFuncao
                Select Case .FK_MotivoCessacaoFuncao
                    Case 2 'Exoneração
                        Me.txtObservacoesCessacao.Text = .ExoneracaoDR
                    Case 3 'Aposentação
                        Me.txtObservacoesCessacao.Text = .AposentacaoDR
                    Case Else
                        Me.txtObservacoesCessacao.Text = ._DescricaoCessacaoFuncoes
                End Select
            Else
                Me.txtObservacoesCessacao.Text = ._DescricaoCessacaoFuncoes
                ' Without a stored reason, the first non-empty legacy date is used, in this order:
                ' contract end (1), exoneration (2), retirement (3), death (5), age limit (4).
                ' Example: with DataTermoContrato "" and DataExoneracao "01/02/2020", reason 2 is
                ' selected, that date is shown, and ExoneracaoDR is the note. If all are empty, no
                ' reason is selected.
                Select Case True
                    Case (.DataTermoContrato <> "") 'Termo de Contrato
                        Me.cmbCessacao.SelectedValue = 1
                        Me.txtDataCessecao.Text = .DataTermoContrato
                    Case (.DataExoneracao <> "") 'Exoneração
                        Me.cmbCessacao.SelectedValue = 2
                        Me.txtDataCessecao.Text = .DataExoneracao
                        Me.txtObservacoesCessacao.Text = .ExoneracaoDR
                    Case (.DataAposentaco <> "") 'Aposentação
                        Me.cmbCessacao.SelectedValue = 3
                        Me.txtDataCessecao.Text = .DataAposentaco
                        Me.txtObservacoesCessacao.Text = .AposentacaoDR
                    Case (.DataFalecimento <> "") 'Falecimento
                        Me.cmbCessacao.SelectedValue = 5
                        Me.txtDataCessecao.Text = .DataFalecimento
                    Case (.DataLimiteIdade <> "") 'Idade Limite
                        Me.cmbCessacao.SelectedValue = 4
                        Me.txtDataCessecao.Text = .DataLimiteIdade

                End Select
            End If
        End With
        ' Runs after all the data is loaded, so the permission rules override the visibility set
        ' above.
        DefineAcesso()
        _Inicio = False
    End Sub
    Public Function GetTabelaEscaloes() As List(Of DTOEscaloesPessoal)
        Return DadosIrsPosicaoRemuneratoria1.GetTabelaEscaloes
    End Function
    ''' <summary>
    ''' Applies the same teacher/non-teacher layout as PopulateForm, but leaves the digital-school
    ''' group's visibility unchanged.
    ''' </summary>
    Public Sub MostraEscondeMenus(ByVal Docente As Boolean)
        If Docente = True Then
            Me.DadosHorario1.Visible = True
            Me.DadosHabilitacoesProfissionalizacao2.Height = 154
        Else
            Me.DadosHorario1.Visible = False
            Me.DadosHabilitacoesProfissionalizacao2.Height = 85
        End If

    End Sub

    Private Sub populatecomboCessacao()
        Dim ctrDataTableSitProf As New DataTable
        ctrDataTableSitProf = sCombo.GetListaMotivoCessacaoFuncoes()
        FillCombo(Me.cmbCessacao, ctrDataTableSitProf, "Value", "ID")
        cmbCessacao.Tag = -1000
    End Sub
    ''' <summary>
    ''' The IDs are BeneficioMaterialEscola values and the display text is their GetName, giving
    ''' four fixed rows.
    ''' </summary>
    Private Sub populatecomboEscolaDigital()
        Dim ctrDataTableSitProf As New DataTable
        ctrDataTableSitProf.Columns.Add("ID", GetType(BeneficioMaterialEscola))
        ctrDataTableSitProf.Columns.Add("Value", GetType(String))
        ctrDataTableSitProf.AcceptChanges()
        ctrDataTableSitProf.Rows.Add({BeneficioMaterialEscola.NA, BeneficioMaterialEscola.NA.GetName})
        ctrDataTableSitProf.Rows.Add({BeneficioMaterialEscola.Aluno, BeneficioMaterialEscola.Aluno.GetName})
        ctrDataTableSitProf.Rows.Add({BeneficioMaterialEscola.Professor, BeneficioMaterialEscola.Professor.GetName})
        ctrDataTableSitProf.Rows.Add({BeneficioMaterialEscola.NaoClassificado, BeneficioMaterialEscola.NaoClassificado.GetName})

        FillCombo(Me.CmbKitEscolaDigital, ctrDataTableSitProf, "Value", "ID")
        cmbCessacao.Tag = -1000
    End Sub

    ''' <summary>
    ''' With no reason selected and no date typed, the default DTO built here is returned. On a
    ''' validation failure, Nothing is returned after a message.
    ''' </summary>
    Public Function SaveCessacao() As DTODadosFuncCessacaoFuncoes
        Dim ctrNewCessacao As New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", "", "", Nothing, "", True, "")

        If Me.cmbCessacao.SelectedItem IsNot Nothing Then
            ' Any reason other than 0 requires a valid date.
            If CInt(Me.cmbCessacao.SelectedValue) <> 0 And IsDate(Me.txtDataCessecao.Text) = False Then
                MostraMessageBox("Validação de dados", "Falta preencher a data de cessação.")
                Return Nothing
            End If
            Dim NovaDataCessacao As String = ""

            ' " - -" is the text of the empty date mask, and it is treated as no date.
            If txtDataCessecao.Text <> " - -" Then
                NovaDataCessacao = txtDataCessecao.Text
            End If


            ' Each reason code puts the date in a different argument of the constructor, and the
            ' date is also always passed as the tenth argument. Example: reason 4 with
            ' "10/05/2021" fills the seventh and tenth arguments. Reasons 2 and 3 also copy the
            ' notes into the argument before their date. Codes above 5 are stored like code 1.
            Select Case CInt(Me.cmbCessacao.SelectedValue)
                Case 1
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes(NovaDataCessacao, "", "", "", "", "", "", "", CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
                Case 2
                    ' interpretar a tabela de acordo com o modelo novo - exoneracao oficio do antigo modelo (enviado para a caixa de Data exoneração, para conferir)
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes("", "", txtObservacoesCessacao.Text, NovaDataCessacao, "", "", "", "", CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
                Case 3
                    ' interpretar a tabela de acordo com o modelo novo - emissao oficio do antigo modelo (enviado para a caixa de Data Aposentacao, para conferir)
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes("", "", "", "", txtObservacoesCessacao.Text, NovaDataCessacao, "", "", CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
                Case 4
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", NovaDataCessacao, "", CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
                Case 5
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", "", NovaDataCessacao, CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
                Case Is > 5
                    ctrNewCessacao = New DTODadosFuncCessacaoFuncoes(NovaDataCessacao, "", "", "", "", "", "", "", CInt(Me.cmbCessacao.SelectedValue), NovaDataCessacao, False, txtObservacoesCessacao.Text)
            End Select

        Else
            ' Typing a date without choosing a reason is rejected.
            If Trim(Me.txtDataCessecao.Text) <> "" And Me.txtDataCessecao.Text <> " - -" Then
                MostraMessageBox("Validação de dados", "Não indicou o Motivo de cessação.")
                Return Nothing
            End If
        End If
        SaveCessacao = ctrNewCessacao

    End Function

    ''' <summary>
    ''' Returns False only in one case: a reason above 0 is chosen, the digital-school group is
    ''' visible, the kit is Professor, and the return date is empty or invalid. Every other case
    ''' returns True.
    ''' </summary>
    Public Function CheckValidacaoEscolaDigital() As Boolean
        If Me.cmbCessacao.SelectedItem IsNot Nothing Then
            If Me.GBProgramaEscolaDigital.Visible = True AndAlso Me.CmbKitEscolaDigital.SelectedItem IsNot Nothing AndAlso CInt(Me.cmbCessacao.SelectedValue) > 0 Then
                Dim tempKit As Integer = Me.CmbKitEscolaDigital.SelectedValue
                Dim controlDevolucao = ""

                If txtDataDevolveuKit.Text <> " - -" Then
                    controlDevolucao = txtDataDevolveuKit.Text
                End If

                If tempKit = BeneficioMaterialEscola.Professor And (controlDevolucao = "" OrElse IsDate(controlDevolucao) = False) Then
                    Return False
                End If
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' When no kit option is selected, the stored DTO is returned unchanged.
    ''' </summary>
    Public Function SaveEscolaDigital() As DTOPessoalMaterialEscola
        If Me.CmbKitEscolaDigital.SelectedItem IsNot Nothing Then
            Dim tempKit As BeneficioMaterialEscola = Me.CmbKitEscolaDigital.SelectedValue
            Dim controlRecebeu = ""
            Dim controlDevolucao = ""

            If txtDataRecebeuKit.Text <> " - -" Then
                controlRecebeu = txtDataRecebeuKit.Text
            End If

            If txtDataDevolveuKit.Text <> " - -" Then
                controlDevolucao = txtDataDevolveuKit.Text
            End If

            ' Student and teacher kits both need a valid date of receipt; the NA and unclassified
            ' options do not.
            If (tempKit = BeneficioMaterialEscola.Aluno OrElse tempKit = BeneficioMaterialEscola.Professor) And IsDate(controlRecebeu) = False Then

                MostraMessageBox("Validação de dados", "Falta preencher a data de recebimento do Kit.")
                Return Nothing

            End If
            ' The order is checked only when both dates are valid, and returning on the same day
            ' is allowed. Example: received 10/03 and returned 09/03 is rejected.
            If IsDate(controlDevolucao) = True AndAlso IsDate(controlRecebeu) = True Then
                If UtilService.CDateMinha(controlRecebeu).Date > UtilService.CDateMinha(controlDevolucao).Date Then

                    MostraMessageBox("Validação de dados", "A data de entrega do Kit não pode ser inferior a '" & controlRecebeu & "' ")
                    Return Nothing

                End If
            End If

            ' altera o dto ja existente
            _dtoMaterialEscola._BeneficiaMaterial = tempKit
            _dtoMaterialEscola._DataRecebeuMaterial = controlRecebeu
            _dtoMaterialEscola._DataEntregouMaterial = controlDevolucao

        End If
        SaveEscolaDigital = _dtoMaterialEscola
    End Function

    ''' <summary>
    ''' Only TextBox, ComboBox and Button controls, at any depth, are switched. Containers and other
    ''' controls keep their current state.
    ''' </summary>
    Public Sub SetEnabledTo(state As Boolean)
        RecurseDisable(Me, state)
    End Sub
    Private Sub RecurseDisable(ByVal container As Gizmox.WebGUI.Forms.Control, state As Boolean)
        For Each ctl As Gizmox.WebGUI.Forms.Control In container.Controls
            If ctl.HasChildren Then
                'Recursive call for controls with children like panels
                RecurseDisable(ctl, state)
            End If
            If TypeOf ctl Is TextBox Then ctl.Enabled = state
            If TypeOf ctl Is ComboBox Then ctl.Enabled = state
            If TypeOf ctl Is Button Then ctl.Enabled = state
        Next
    End Sub

    ''' <summary>
    ''' Checks the cessation date text through ValidaDatasCaixas when the box loses focus.
    ''' </summary>
    Private Sub txtDataCessecao_LostFocus(sender As Object, e As System.EventArgs)
        ValidaDatasCaixas("Data Cessação", txtDataCessecao, True)
    End Sub

    Private Sub DadosHabilitacoesProfissionalizacao1_ColocaBotaoGravarVermelho() Handles DadosHabilitacoesProfissionalizacao1.ColocaBotaoGravarVermelho
        'Antes estava a chamar ColocaBotaoVermelho() - 08/06/2018
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    Private Sub DadosHabilitacoesProfissionalizacao2_ColocaBotaoGravarVermelho() Handles DadosHabilitacoesProfissionalizacao2.ColocaBotaoGravarVermelho
        'Antes estava a chamar ColocaBotaoVermelho() - 08/06/2018
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    Private Sub DadosIrsPosicaoRemuneratoria1_ColocaBotaoGravarVermelho() Handles DadosIrsPosicaoRemuneratoria1.ColocaBotaoGravarVermelho
        'Antes estava a chamar ColocaBotaoVermelho() - 08/06/2018
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    ''' <summary>
    ''' Users of the Inovar program and of the municipal portal skip all restrictions. Otherwise the
    ''' entry matching Grupo and NomeDescritivo decides which controls appear, unless it grants full
    ''' access.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar = False AndAlso UserHelper.PortalMunicipio = False Then
            Dim acesso As DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            If acesso.AcessoTotal = False Then
                DadosHabilitacoesProfissionalizacao2.CmdAdicionarHabilitacaoAcademica.Visible = acesso.PCriar
                DadosHabilitacoesProfissionalizacao2.CmdAdicionarHabilitacaoProfissional.Visible = acesso.PCriar
                DadosHabilitacoesProfissionalizacao2.CmdRemoverHabilitacaoAcademica.Visible = acesso.PApagar
                DadosHabilitacoesProfissionalizacao2.CmdRemoverHabilitacaoProfissional.Visible = acesso.PApagar
                DadosIrsPosicaoRemuneratoria1.btAdicionarEscola.Visible = acesso.PCriar
                ' The situation button needs either create or edit permission, while the add
                ' buttons need create and the remove buttons need delete.
                DadosIrsPosicaoRemuneratoria1.btSituacao.Visible = acesso.PCriar OrElse acesso.PEditar
                ' Read-only access disables the whole tab, including the child controls.
                If acesso.SoLeitura Then
                    Me.Enabled = False
                End If
                ' With neither create nor edit permission, the child controls' handlers are also
                ' blocked, even when the tab is not read-only.
                If acesso.PCriar = False AndAlso acesso.PEditar = False Then
                    DadosHabilitacoesProfissionalizacao2.BloqueiaHandlers()
                    DadosIrsPosicaoRemuneratoria1.BloqueiaHandlers()
                End If
            End If
        End If
    End Sub
End Class

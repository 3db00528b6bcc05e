' Loads a staff member's professional-situation and remuneration data from DadosIRS into this
' panel. PopulateForm sets Inicio to True, fills every combo list, and switches controls between
' the teacher and non-teacher layouts. It then copies the stored values into the controls and sets
' Inicio to False before category, provimento, QZP, situation and vínculo are assigned again. It
' finishes with the trainee group and, for teachers only, the IGEFE lock check, which uses the DTO
' kept in _dtoIGEFE.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Utilizadores


Partial Public Class DadosIrsPosicaoRemuneratoria
    Inherits UserControlWithAnoLectivo

    Public Event ColocaBotaoGravarVermelho As ColocaBotaoGravarVermelhoEventHandler


    ''' <summary>
    ''' Hidden from the designer's property grid; PopulateForm reads its members in a With block, so
    ''' it must be set before that call.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property DadosIRS As InovarServices.DALDTOs.DTODadosFuncSitProfissional

    ''' <summary>
    ''' Builds an ID/Descricao table: a "0"/"--" placeholder row, then one row per tuple with ID
    ''' from Item1 and text "Item2 (Item3)", e.g. Item2 "A" and Item3 "B" give "A (B)".
    ''' </summary>
    Private Sub CarregaComboEscReposDefin()
        Dim dtEscaloes As New DataTable
        dtEscaloes.Columns.Add("ID", GetType(String))
        dtEscaloes.Columns.Add("Descricao", GetType(String))
        dtEscaloes.AcceptChanges()
        dtEscaloes.Rows.Add("0", "--")

        For Each t In sTab.GetIndicesEscalao_AvalDesemp(0)
            dtEscaloes.Rows.Add(t.Item1, t.Item2 & " (" & t.Item3 & ")")
        Next

        dtEscaloes.AcceptChanges()

        cmbEscReposDefin.DataSource = dtEscaloes.DefaultView
        cmbEscReposDefin.DisplayMember = "Descricao"
        cmbEscReposDefin.ValueMember = "ID"

        ' Starts with no selection; PopulateForm later selects the stored
        ' _EscalaoReposicaoDefinitivo.
        cmbEscReposDefin.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Docente chooses between the teacher and non-teacher layouts, and is kept in _ValorDocente
    ''' for the checks further down.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Docente As Boolean, dtoIGEFE As InovarServices.Pessoal.DTOIGEFEValidacaoPessoa)
        ' Stays True while lists are loaded and stored values assigned; it is set to False further
        ' down, before the second round of key combo assignments.
        Inicio = True
        _dtoIGEFE = dtoIGEFE

        ' Removes rows left from the previously shown staff member.
        DGTabelaRemuneratoria.Clear()


        GBEstagiario.Visible = False

        CarregaComboEscReposDefin()

        CarregaComboMotivosAlteracaoEntidadeOrigem()

        CarregaComboMotivosEntradaEntidadeExercicioFuncoes()

        CarregaComboTiposMudancaSituacao()

        txtPosicaoTransitoria.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNIFSubstitui.Validator = Utils.PositiveInteger
        txtIndiceRemunTransitoria.Validator = Utils.PositiveInteger
        txtAnosPermanenciaEscalao.Validator = Utils.PositiveInteger


        ' Resets the QZP state: the new-QZP combo is hidden and unbound, and the provimento combo
        ' gets back its normal width and an empty tooltip.
        cmbQZPNovo.Visible = False
        cmbQZPNovo.DataSource = Nothing
        CmbProvimento.Width = 157
        ToolTip1.SetToolTip(CmbProvimento, "")

        _ValorDocente = Docente
        _PK_Funcionario = IDFuncionario
        _MudouIndiceAtualtxt = False

        'As categorias da carreira são para tratar com especialidade
        _FkCategoriaTecEspecializados = sTab.GetFKCategoriaProfissional_TecnicoEspecializado
        _FkCategoriaTecSuperior = sTab.GetFKCategoriaProfissional_TecnicoSuperior
        _FkCategoriaDocenteNivel2 = sTab.GetFKCategoriaProfissional_DocenteNivel2()

        CarregaIntervaloRemunTransitoria()

        CarregaComboVinculo()

        CarregaComboCategoriasProf(Docente)

        CarregaComboSituacao()

        CarregaComboEscolaLecciona()

        btVinculoEntidade.Visible = Not Docente
        With DadosIRS
            If Docente Then
                ' The category combo holds only what CarregaComboCategoriasProf left selected
                ' here, because the stored category is assigned later; that selection decides
                ' between the QZP and school provimento lists.
                If ServicoPessoal.VerificaDocentedoQZP(CInt(CmbCategoriaProfissional.SelectedValue)) = True Then
                    CarregaComboProvimentoQZP()
                    btAdicionarEscola.Visible = False
                Else
                    CarregaComboProvimentoEscola()
                    btAdicionarEscola.Visible = True
                End If

                ChkProfessorTitular.Visible = True
                lblDataReposicio.Visible = True
                txtDataReposicionamento.Visible = True
                cmbEscReposDefin.Visible = True

                ' The group list must be loaded before the stored group can be selected.
                CarregaComboCodigoGrupo()
                CmbCodigoGrupo.SelectedValue = .FK_CodigoGrupo

                CmbCodigoGrupo.Visible = True
                lblCodigoGrupo.Visible = True
                btGrupoMusicaDanca.Visible = True
                lblEscolaOndeLecciona.Text = "Escola onde Lecciona"

                CarregaComboSubstituicaoTemporaria()
                PAAcumulacao.Visible = True
                ' For teachers, continent schools hide the transitional position group and other
                ' schools show it.
                If UserHelper.EscolaEscolaContinente Then
                    GBPosicaoTransitoria.Visible = False
                Else
                    GBPosicaoTransitoria.Visible = True
                End If

            Else
                ' Non-teaching staff get a district-based provimento list in continent schools and
                ' the school list elsewhere.
                If UserHelper.EscolaEscolaContinente Then
                    CarregaComboProvimentoDistritos()
                Else
                    CarregaComboProvimentoEscola()
                End If

                ChkProfessorTitular.Visible = False
                lblDataReposicio.Visible = False
                txtDataReposicionamento.Visible = False
                cmbEscReposDefin.Visible = False

                ' Hidden, the group box is emptied: the save reads it for every kind, and it held the last teacher's group. Twice: on
                ' a bound list the first clear moves to the first item.
                CmbCodigoGrupo.SelectedIndex = -1
                CmbCodigoGrupo.SelectedIndex = -1
                CmbCodigoGrupo.Visible = False
                lblCodigoGrupo.Visible = False
                btGrupoMusicaDanca.Visible = False
                lblEscolaOndeLecciona.Text = "Escola onde Exerce"

                PAAcumulacao.Visible = False

                btAdicionarEscola.Visible = False
                GBPosicaoTransitoria.Visible = True
            End If

            ChkProfessorTitular.Checked = ._ProfessorTitular

            ' The value is the school ID and its MISI code joined by "##"; both parts must equal
            ' an item's value for the selection to apply.
            CmbEscolaOndeLecciona.SelectedValue = .FK_EscolaLecciona & "##" & sEscola.GetCodigoEscolaMISI(.FK_EscolaLecciona, .EscolaExerce_Agrupamento)

            cmbMotivoAlteracaoEntidadeOrigem.SelectedValue = ._IdMotivoAlteracaoEntidadeOrigem

            cmbMotivoEntradaEntidadeExercicioFuncoes.SelectedValue = ._IdMotivoEntradaEntidadeExercicioFuncoes

            cmbTipoMudancaSituacao.SelectedValue = ._IdTipoMudancaSituacao

            CmbSituacao.SelectedValue = .FK_Situacao

            txtDataEntrada.Text = .DataEntradaEscola
            txtDataEntradaFPublica.Text = .Data_EntradaFuncaoPublica
            txtDataInicioContrato.Text = .Data_InicioContrato
            txtDataTermoContrato.Text = .Data_TermoContrato
            txtDataCarreira.Text = ._DataIngressoCarreira
            txtDataProximaProgressao.Text = ._DataProximaProgressao

            ' Category and vínculo are cleared here and get their stored values only after Inicio
            ' is False.
            CmbCategoriaProfissional.SelectedValue = -1
            cmbVinculo.SelectedValue = -1

            txtDataReposicionamento.Text = ._DataReposicaoDefinitivo
            cmbEscReposDefin.SelectedValue = ._EscalaoReposicaoDefinitivo

            Inicio = False

            ' Angola schools set provimento, QZP, situation and vínculo before the category, and
            ' other schools set the category first; keep each order when editing. Provimento
            ' values are the ID and ME code joined by a single "#".
            If UserHelper.EscolaPortuguesaAngola Then
                CmbProvimento.SelectedValue = .FK_Provimento & "#" & .CodigoProvimento_ME
                cmbQZPNovo.SelectedValue = ._FKQZPNovo
                CmbSituacao.SelectedValue = .FK_Situacao
                cmbVinculo.SelectedValue = .FK_Vinculo
                CmbCategoriaProfissional.SelectedValue = .FK_CategoriaProfissional
            Else
                CmbCategoriaProfissional.SelectedValue = .FK_CategoriaProfissional
                CmbProvimento.SelectedValue = .FK_Provimento & "#" & .CodigoProvimento_ME
                cmbQZPNovo.SelectedValue = ._FKQZPNovo
                CmbSituacao.SelectedValue = .FK_Situacao
                cmbVinculo.SelectedValue = .FK_Vinculo
            End If

            ' For non-teachers this replaces the earlier visibility: the transitional position
            ' group shows only for vínculo 1 or 2.
            If Not _ValorDocente Then
                Select Case .FK_Vinculo
                    Case 1, 2
                        GBPosicaoTransitoria.Visible = True
                    Case Else
                        GBPosicaoTransitoria.Visible = False
                End Select
            End If

            txtIndice.Text = .Indice
            txtVencimentoIndice.Text = .Remuneracao_Transitoria

            chkDocContrAposAposent.Checked = ._DocenteContrAposAposent

            CheckMostraOpcaoDocContrAposent()
            VerificaSeTemVencimentoBasePeloIndice(False)
            ' Selects from the list filled by CarregaIntervaloRemunTransitoria.
            cmbIntervaloRemunTransitoria.SelectedValue = .Intervalo_RemunTransitorio
            txtIndiceRemunTransitoria.Text = .Indice_RemunTransitorio
            txtPosicaoTransitoria.Text = .Remuneracao_Transitoria
            txtDataPosicaoTransitoria.Text = .Data_RemuneracaoTransitoria
            txtAnosPermanenciaEscalao.Text = ._AnosPermanenciaEscalao

            txtAcumulacao.Text = .Acumulacao_Funcoes

            ' The combo stores the flag as 1 or 0, so the Boolean is mapped to those values.
            cmbSubstTemporaria.SelectedValue = IIf(.Substituicao_Temporaria, 1, 0)

            txtNIFSubstitui.Text = .NIF_Substituicao
            ' The tooltip on the NIF box shows the name of the teacher being replaced.
            ToolTip1.SetToolTip(txtNIFSubstitui, .NomeDocente_Substituicao)

            txtSubstInicio.Text = .Inicio_Substituicao
            txtSubstFim.Text = .Fim_Substituicao

        End With

        ' The trainee group was hidden at the start and is filled only when the DTO carries
        ' trainee data.
        If DadosIRS IsNot Nothing AndAlso DadosIRS._ProfessorEstagiario IsNot Nothing Then
            FillProfessorEstagiario()
        End If

        If Docente Then
            CheckBloqueioIGEFE()
        End If

    End Sub

End Class

' Fills a staff member's identification tab from the Identificacao object and sets up its lookup
' lists and visibility rules. PopulateForm first builds every combo list through
' CarregaComboBoxes, then copies the object's fields into the controls. The concelho and freguesia
' lists are rebuilt in cascade right after their parent value is chosen. Inicio stays True while
' the fields are being filled, and DefineAcesso runs once they are done. ValidaCP4 and ValidaCP3
' complete the postal-code fields from ServicoUtil.ValidaCodigoPostal. SetEnabledTo switches the
' editable controls on or off recursively, leaving cmbDocente alone.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs

Partial Public Class TabDadosPessoais : Inherits UserControlWithAnoLectivo : Implements IConfigureAccess


    ''' <summary>
    ''' Holds the record shown on the tab, stored in _Indentificacao. It must be set before
    ''' PopulateForm, which reads every field from it; CarregaComboBoxes also passes its PK_Pessoal
    ''' when building the responsible-staff lists.
    ''' </summary>
    Public Property Identificacao() As DTODadosFuncIdentificacao
        Get
            Return _Indentificacao
        End Get
        Set(ByVal value As DTODadosFuncIdentificacao)
            _Indentificacao = value
        End Set
    End Property

    ''' <summary>
    ''' A fixed group name reported through IConfigureAccess. Shadows hides any inherited member
    ''' with the same name.
    ''' </summary>
    Public Shadows ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    ''' <summary>
    ''' A fixed descriptive name reported through IConfigureAccess, alongside Grupo.
    ''' </summary>
    Public Shadows ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Identificação"
        End Get
    End Property

    ''' <summary>
    ''' An IDFuncionario of 0 marks a new record: sex and birth date are left empty and the user
    ''' button is hidden. Any other value shows the saved data held in Identificacao.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer)
        Inicio = True
        ' The lists must exist before any SelectedValue below is set; otherwise there would be no
        ' item for the value to match.
        Me.CarregaComboBoxes()
        _IdFuncionario = IDFuncionario
        ' The category is chosen for a new record; a saved one switches it by double-clicking its label.
        Me.cmbDocente.Enabled = IDFuncionario = 0

        With Me.Identificacao
            Me.txtNome.Text = .Nome

            If IDFuncionario = 0 Then
                Me.CmbSexo.SelectedItem = Nothing
            Else
                ' Defaults to 2 (F) and switches to 1 only when the trimmed Sexo equals "M", so a
                ' blank or unexpected value shows F. For example, " M " trims to "M" and selects
                ' 1.
                Me.CmbSexo.SelectedValue = 2
                If Trim(.Sexo) = "M" Then
                    Me.CmbSexo.SelectedValue = 1
                End If

                ' Only a trimmed "S" counts as teaching staff (combo value 1); any other value
                ' gives value 2. The Docente flag set here later decides whether the municipality
                ' export controls are shown.
                If Trim(.Docente) = "S" Then
                    Docente = True
                    Me.cmbDocente.SelectedValue = 1
                    ' Administrators get tooltips and a hand cursor on the two labels, which
                    ' signal the double-click actions for switching category or creating the other
                    ' kind of record.
                    If UserHelper.TipoUtilizadorProgramaAdministrador Then
                        ToolTip1.SetToolTip(lblDocente, "Duplo click para mudar de Docente para Não Docente")
                        lblDocente.Cursor = Cursors.Hand
                        ToolTip1.SetToolTip(lblProcesso, "Duplo click para criar nova ficha de Não Docente")
                        lblProcesso.Cursor = Cursors.Hand
                    End If
                Else
                    Docente = False
                    Me.cmbDocente.SelectedValue = 2
                    If UserHelper.TipoUtilizadorProgramaAdministrador Then
                        ToolTip1.SetToolTip(lblDocente, "Duplo click para mudar de Não Docente para Docente")
                        lblDocente.Cursor = Cursors.Hand
                        ToolTip1.SetToolTip(lblProcesso, "Duplo click para criar nova ficha de Docente")
                        lblProcesso.Cursor = Cursors.Hand
                    End If
                End If
            End If

            If IDFuncionario = 0 Then
                Me.TxtDataNascimento.Text = ""
            Else
                ' The exact string "01-01-1900" is treated as no birth date and shows an empty
                ' box; a date in any other text form passes through unchanged.
                If .DataNascimento = "01-01-1900" Then
                    Me.TxtDataNascimento.Text = ""
                Else
                    Me.TxtDataNascimento.Text = .DataNascimento
                End If
            End If

            txtProcesso.Text = .NumProc
            txtNumeroArquivo.Text = .NumArquivo


            txtNumMecanografico.Text = .Numero_Mecanografico

            Me.CmbEstadoCivil.SelectedValue = .FK_EstadoCivil
            Me.CmbTipoIdentificacao.SelectedValue = .FK_TipoIdentificacao
            Me.TxtNumeroIdentificacao.Text = .NumeroIdentificacao
            TxtDataEmissao.Text = .DataEmissaoIdentificacao
            Me.TxtDataValidade.Text = .DataValidadeIdentificacao
            txtNumBenefSistemaSaude.Text = ._NumUtenteSistemaSaude
            txtFiliacao1.Text = ._Filiacao1
            txtFiliacao2.Text = ._Filiacao2

            Me.ChkNaoAplicavel.Checked = .ValidadeTipoIdentNaoAplica
            Me.CmbArquivoIdentificacao.SelectedValue = .FK_ArquivoIdentificacao

            Me.CmbNacionalidade.SelectedValue = .FK_Nacionalidade

            ' The order matters. The district is set first, then the concelho list is loaded for
            ' that district and the concelho is selected, then the freguesia list is loaded for
            ' that concelho. Reordering these calls would leave the child selections with no
            ' matching list items.
            Me.CmbDistrito.SelectedValue = .FK_Distrito

            Me.CarregaComboConcelhos(.FK_Distrito)

            Me.CmbConcelho.SelectedValue = .FK_Concelho
            Me.CarregaComboFreguesias(.FK_Concelho)

            Me.CmbFreguesia.SelectedValue = .FK_Freguesia
            Me.TxtMorada.Text = .Morada

            ' The stored postal-code key is looked up and split into its four-digit part, its
            ' three-digit part and the locality.
            Dim CP As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(.FK_CodigoPostal)

            Me.TxtCP4.Text = CP.CP4
            Me.TxtCP3.Text = CP.CP3
            Me.TxtCPLocalidade.Text = CP.Localidade
            Me.TxtTelefone.Text = .Telefone
            Me.TxtTelemovel.Text = .Telemovel
            Me.TxtEmail.Text = .E_Mail

            Me.txtTelemovelInst.Text = ._TelemovelInstitucional
            Me.txtEmailInst.Text = ._EmailInstitucional
            Me.txtObservacoes.Text = .Observacoes

            Me.CmbFuncionarioResponsavel.SelectedValue = .FK_FuncionarioResponsavel
            Me.CmbFuncRespVencimentos.SelectedValue = ._FKFuncResponsavelVencimento
			' The salary-process responsible field and its label appear only when the school uses
			' salary process management.
			Me.lblFuncVencimentos.Visible = UserHelper.EscolaUsaGestaoProcessosVenc
			Me.CmbFuncRespVencimentos.Visible = UserHelper.EscolaUsaGestaoProcessosVenc

			chkExpMunicipio.Checked = ._ExportarMunicipio
			' Municipality export applies only to non-teaching staff, so its checkbox and info
			' button are hidden for teachers.
			chkExpMunicipio.Visible = Not Docente
			btnInfoMunicipio.Visible = Not Docente

			chkExpSIGA.Checked = ._ExportaDadosSIGA

			txtNumFuncMunicipio.Text = ._NumeroFuncMunicipio
			' The municipality staff number is shown only when the export flag was set at load
			' time; nothing in this method updates that visibility afterwards.
			lblNumFuncMunicipio.Visible = ._ExportarMunicipio
			txtNumFuncMunicipio.Visible = ._ExportarMunicipio

			Me.txtCentroCustosPOC.Text = ._CentroCustosPOC

        End With

        ' Inicio is cleared only after every field has been filled.
        Inicio = False

        ' The button for creating a personal user is hidden for new records and for anyone who is
        ' not a program administrator.
        If IDFuncionario = 0 Then
            Me.btUtilizador.Visible = False
        Else
            'Verificar se é administrador do sistema, se não puder utilizar
            'o programa esconder o botão para criar um utilizador pessoal
            If UserHelper.TipoUtilizadorProgramaAdministrador = False Then
                Me.btUtilizador.Visible = False
            Else

                ' Administrators see the button only when the record has no linked user (FK 0) or
                ' when the linked key is no longer found. OrElse skips the service lookup when the
                ' FK is 0.
                Me.btUtilizador.Visible = Me.Identificacao.FK_TabelaUtilizadores = 0 OrElse Not ServicoPessoal.CheckPkUtilizadorExiste(Me.Identificacao.FK_TabelaUtilizadores)

            End If
        End If

        ' Access rules are applied after the fields are filled, so they act on the final control
        ' state.
        DefineAcesso()

		Me.chkExportarIGEFE.Checked = Me.Identificacao._ExportarParaIGEFE

		' The SIGA export checkbox and its info button are shown only when the school allows a
		' SIGA connection.
		chkExpSIGA.Visible = UserHelper.Escola_PermiteLigacaoSIGA
		btInfoExpSIGA.Visible = UserHelper.Escola_PermiteLigacaoSIGA

		' The tooltip texts come from sSiga, and the matching info buttons below show the same
		' text in a message box.
		ToolTip1.SetToolTip(btnInfoMunicipio, sSiga.GetInfo_ExportaMunicipio(UserHelper.Escola_EnviaFaltasSIGA))
		ToolTip1.SetToolTip(btInfoExpSIGA, sSiga.GetInfo_ExportaSIGA)

		' The cost-centre field is only ever made visible here; when the school is not
		' multi-currency, it keeps whatever visibility it already had.
		If UserHelper.EscolaMultiMoeda Then
			lblCentroCustosPOC.Visible = True
			txtCentroCustosPOC.Visible = True
		End If

	End Sub


	''' <summary>
	''' Shows the municipality export explanation, which depends on whether the school sends
	''' absences to SIGA.
	''' </summary>
	Private Sub btnInfoMunicipio_Click(sender As Object, e As EventArgs) Handles btnInfoMunicipio.Click
		Utils.MostraMessageBox("Informação", sSiga.GetInfo_ExportaMunicipio(UserHelper.Escola_EnviaFaltasSIGA))
	End Sub

	Private Sub btInfoExpSIGA_Click(sender As Object, e As EventArgs) Handles btInfoExpSIGA.Click
		Utils.MostraMessageBox("Informação", sSiga.GetInfo_ExportaSIGA)
	End Sub

	''' <summary>
	''' Toggles the editable controls across the whole tab; labels and other container types keep
	''' their state.
	''' </summary>
	Public Sub SetEnabledTo(ByVal state As Boolean)
		RecurseDisable(Me, state)
	End Sub

    ''' <summary>
    ''' Clears the locality and then validates the full postal code. A non-empty result is read with
    ''' the locality at index 3, so it needs at least four items. An empty result leaves the
    ''' locality blank.
    ''' </summary>
    Private Sub ValidaCP3()
        Dim Resultado As New List(Of String)

        Me.TxtCPLocalidade.Text = ""

        Resultado = ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, Me.TxtCP3.Text, "")

        If Resultado.Count <> 0 Then
            Me.TxtCPLocalidade.Text = Resultado.Item(3)
        End If

    End Sub

    ''' <summary>
    ''' Validates only the four-digit part and first clears the three-digit part and the locality.
    ''' On a match, index 2 fills the three-digit part and index 3 fills the locality.
    ''' </summary>
    Private Sub ValidaCP4()
        Dim Resultado As New List(Of String)

        Me.TxtCP3.Text = ""
        Me.TxtCPLocalidade.Text = ""

        Resultado = ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, "", "")

        If Resultado.Count <> 0 Then
            Me.TxtCP3.Text = Resultado.Item(2)
            Me.TxtCPLocalidade.Text = Resultado.Item(3)
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, visiting the children of any container before testing
    ''' the container itself. Only TextBox, ComboBox, Button, CheckBox and DataGridView controls
    ''' change. cmbDocente is skipped so that the enabled state set by PopulateForm (new records
    ''' only) survives.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Control, ByVal state As Boolean)
        For Each c As Control In container.Controls
            If c.HasChildren Then
                RecurseDisable(c, state)
            End If

            If TypeOf c Is TextBox Then c.Enabled = state
            If TypeOf c Is ComboBox And c.Name <> cmbDocente.Name Then c.Enabled = state
            If TypeOf c Is Button Then c.Enabled = state
            If TypeOf c Is CheckBox Then c.Enabled = state
            If TypeOf c Is DataGridView Then c.Enabled = state
        Next
    End Sub


    ''' <summary>
    ''' Builds a template table with ID and Descricao columns, and each combo gets its own Copy.
    ''' This keeps the lists apart, so selecting in one combo never moves another.
    ''' </summary>
    Private Sub CarregaComboBoxes()
        Dim Lista As DataTable

        Lista = New DataTable
        Lista.Columns.Add("ID", GetType(Integer))
        Lista.Columns.Add("Descricao", GetType(String))
        Lista.AcceptChanges()

        Dim ListaSexo As DataTable = Lista.Copy()
        ListaSexo.Rows.Add(1, "M")
        ListaSexo.Rows.Add(2, "F")
        ListaSexo.AcceptChanges()

        Me.CmbSexo.DataSource = ListaSexo.DefaultView
        Me.CmbSexo.DisplayMember = "Descricao"
        Me.CmbSexo.ValueMember = "ID"
        Me.CmbSexo.SelectedItem = -1

        Dim ListaEstadosCivis As DataTable = Lista.Copy()
        Dim DescEstadoCivil As String

        For Each EstadoCivil As DTOEstadosCivis In ServicoComboBox.DaListaEstadosCivis
            DescEstadoCivil = EstadoCivil.Descricao
            ' A non-blank extra description is added in parentheses. For example, a description
            ' "A" with extra "B" is shown as "A (B)".
            If Trim(EstadoCivil._DescricaoExtra) <> "" Then
                DescEstadoCivil &= " (" & EstadoCivil._DescricaoExtra & ")"
            End If
            ListaEstadosCivis.Rows.Add(EstadoCivil.PK_EstadoCivil, DescEstadoCivil)
            ListaEstadosCivis.AcceptChanges()
        Next

        Me.CmbEstadoCivil.DataSource = ListaEstadosCivis.DefaultView
        Me.CmbEstadoCivil.DisplayMember = "Descricao"
        Me.CmbEstadoCivil.ValueMember = "ID"
        Me.CmbEstadoCivil.SelectedItem = 0
        '-----------------------------------------------------------------------
        Dim ListaTiposIdentificacao As DataTable = Lista.Copy()

        For Each TipoIdentificacao As DTOTipoIdentificacao In ServicoComboBox.DaListaTipoIdentificacao
            ListaTiposIdentificacao.Rows.Add(TipoIdentificacao.PK_ME_TipoIdentificacao, TipoIdentificacao.Descricao)
            ListaTiposIdentificacao.AcceptChanges()
        Next

        Me.CmbTipoIdentificacao.DataSource = ListaTiposIdentificacao.DefaultView
        Me.CmbTipoIdentificacao.DisplayMember = "Descricao"
        Me.CmbTipoIdentificacao.ValueMember = "ID"
        Me.CmbTipoIdentificacao.SelectedItem = -1
        '-----------------------------------------------------------------------
        Dim ListaArquivosIdentificacao As DataTable = Lista.Copy()

        For Each Elemento As DTOArquivoIdentificacao In ServicoComboBox.DaListaArquivosIdentificacao
            ListaArquivosIdentificacao.Rows.Add(Elemento.PK_Arquivo, Elemento.Arquivo)
            ListaArquivosIdentificacao.AcceptChanges()
        Next

        Me.CmbArquivoIdentificacao.DataSource = ListaArquivosIdentificacao.DefaultView
        Me.CmbArquivoIdentificacao.DisplayMember = "Descricao"
        Me.CmbArquivoIdentificacao.ValueMember = "ID"
        Me.CmbArquivoIdentificacao.SelectedItem = -1
        '-----------------------------------------------------------------------
        Dim ListaNacionalidades As DataTable = Lista.Copy()

        For Each Nacionalidade As DTONacionalidade In ServicoComboBox.DaListaNacionalidades
            ListaNacionalidades.Rows.Add(Nacionalidade.PK_Nacionalidade, Nacionalidade.Nacionalidade)
            ListaNacionalidades.AcceptChanges()
        Next

        Me.CmbNacionalidade.DataSource = ListaNacionalidades.DefaultView
        Me.CmbNacionalidade.DisplayMember = "Descricao"
        Me.CmbNacionalidade.ValueMember = "ID"
        Me.CmbNacionalidade.SelectedItem = -1
        '-----------------------------------------------------------------------
        Dim ListaDistritos As DataTable = Lista.Copy()

        For Each Elemento As DTODistrito In ServicoComboBox.DaListaDistritos
            ListaDistritos.Rows.Add(Elemento.PK_Distrito, Elemento.Distrito)
            ListaDistritos.AcceptChanges()
        Next

        Me.CmbDistrito.DataSource = ListaDistritos.DefaultView
        Me.CmbDistrito.DisplayMember = "Descricao"
        Me.CmbDistrito.ValueMember = "ID"
        Me.CmbDistrito.SelectedItem = -1
        '-----------------------------------------------------------------------
        Dim ListaDocemte As DataTable = Lista.Copy()
        ' The values 1 and 2 match the ones PopulateForm assigns for teaching and non-teaching
        ' staff.
        ListaDocemte.Rows.Add(1, "S")
        ListaDocemte.Rows.Add(2, "N")
        ListaDocemte.AcceptChanges()

        Me.cmbDocente.DataSource = ListaDocemte.DefaultView
        Me.cmbDocente.DisplayMember = "Descricao"
        Me.cmbDocente.ValueMember = "ID"
        Me.cmbDocente.SelectedItem = -1
        '-----------------------------------------------------------------------
        Dim ListaFuncionariosResponsaveis As DataTable = Lista.Copy()
        Dim ListaFuncionariosRespVenc As DataTable = Lista.Copy()
        ' Both responsible lists start with an ID 0 row shown as "--", so a foreign key of 0
        ' selects this placeholder instead of leaving the combo with no match.
        ListaFuncionariosResponsaveis.Rows.Add(0, "--")
        ListaFuncionariosRespVenc.Rows.Add(0, "--")

        ' The same rows go into two separate tables, so the general responsible combo and the
        ' salary responsible combo can hold different selections.
        For Each Elemento As DTOGenericoComboBoxListas In ServicoComboBox.DaListaFuncionariosResponsaveis(Me.Identificacao.PK_Pessoal, False)
            ListaFuncionariosResponsaveis.Rows.Add(Elemento.PK_Tabela, Elemento.Descricao_Valor)
            ListaFuncionariosRespVenc.Rows.Add(Elemento.PK_Tabela, Elemento.Descricao_Valor)
        Next

        ListaFuncionariosResponsaveis.AcceptChanges()
        ListaFuncionariosRespVenc.AcceptChanges()


        Me.CmbFuncionarioResponsavel.DataSource = ListaFuncionariosResponsaveis.DefaultView
        Me.CmbFuncionarioResponsavel.DisplayMember = "Descricao"
        Me.CmbFuncionarioResponsavel.ValueMember = "ID"
        Me.CmbFuncionarioResponsavel.SelectedItem = -1

        Me.CmbFuncRespVencimentos.DataSource = ListaFuncionariosRespVenc.DefaultView
        Me.CmbFuncRespVencimentos.DisplayMember = "Descricao"
        Me.CmbFuncRespVencimentos.ValueMember = "ID"
        Me.CmbFuncRespVencimentos.SelectedItem = -1
        '-----------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Rebuilds the concelho list for the given district and clears the selection with
    ''' SelectedIndex -1; the caller then sets the stored value.
    ''' </summary>
    Private Sub CarregaComboConcelhos(ByVal IDDistrito As Integer)
        Dim Lista As DataTable

        Lista = New DataTable
        Lista.Columns.Add("ID", GetType(Integer))
        Lista.Columns.Add("Descricao", GetType(String))
        Lista.AcceptChanges()


        For Each Elemento As DTOConcelho In ServicoComboBox.DaListaConcelhos(IDDistrito)
            Lista.Rows.Add(Elemento.PK_Concelho, Elemento.Concelho)
            Lista.AcceptChanges()
        Next

        Me.CmbConcelho.DataSource = Lista.DefaultView
        Me.CmbConcelho.DisplayMember = "Descricao"
        Me.CmbConcelho.ValueMember = "ID"
        Me.CmbConcelho.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds the freguesia list for the given concelho and clears the selection; PopulateForm
    ''' selects the stored freguesia straight after.
    ''' </summary>
    Private Sub CarregaComboFreguesias(ByVal IDConcelho As Integer)
        Dim Lista As DataTable

        Lista = New DataTable
        Lista.Columns.Add("ID", GetType(Integer))
        Lista.Columns.Add("Descricao", GetType(String))
        Lista.AcceptChanges()


        For Each Elemento As DTOFreguesia In ServicoComboBox.DaListaFreguesias(IDConcelho)
            Lista.Rows.Add(Elemento.PK_Freguesia, Elemento.Freguesia)
            Lista.AcceptChanges()
        Next

        Me.CmbFreguesia.DataSource = Lista.DefaultView
        Me.CmbFreguesia.DisplayMember = "Descricao"
        Me.CmbFreguesia.ValueMember = "ID"
        Me.CmbFreguesia.SelectedIndex = -1
    End Sub

#Region "Eventos"
#End Region
End Class

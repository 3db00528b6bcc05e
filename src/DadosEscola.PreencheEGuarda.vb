#Region " Imports "

Imports Pessoal.Vars
Imports Pessoal.Vars.Mensagens
Imports Pessoal.Vars.Variaveis
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Gizmox.WebGUI.Forms
Imports Pessoal.PESS_Funcoes.Funcoes
Imports InovarServices.DALDTOs
Imports InovarDal.DALPESSOAL


#End Region

''' <summary>
''' Classe correspondente aos UserControl para editar e visualizar a informação da Escola.
''' Este UserControl herda da classe UserControlWithAnoLectivo</summary>
Partial Public Class DadosEscola
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess


#Region "Eventos"

    Public Delegate Sub AlterouDREEventHandler()

    Private larguraNumeroClienteAjustada As Boolean = False

#End Region

    ''' <summary>
    ''' Carrega os dados do Controlo UC_DadosEscola</summary>
    ''' <remarks>
    ''' No início da rotina fica Inicio=True e, depois de carregadas as combos, False</remarks>
    Public Sub PopulateForm()

        ' Must be True before the combos are filled and selected. The district and
        ' municipality change handlers do nothing while it is set, so the explicit loads below
        ' are the only ones and run in order: district, municipality, parish.
        inicio = True ' 02-06-2016 -> DEFINE AQUI ESTA VARIAVEl antes de carregar as combos
        ' Warnings stay off while the form is filled, so these assignments are not taken as
        ' user edits. They are turned back on only at the end of this routine.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        'Carrega a escola atraves do seu ID
        escolaDados = New InovarDal.DALPESSOAL.Escola(UserHelper.IDDaEscola)
        'Preenche as Combo Boxes com valores
        btEscolas.Visible = UserHelper.TipoUtilizadorProgramaAdministrador
        PreencheCombos()
        ' Each SelectedValue is set only after its list is loaded. Each child list is loaded
        ' from the stored parent ID rather than from the combo, because the change handlers
        ' are inactive here.
        cmbDistrito.SelectedValue = escolaDados.Id_Distrito
        CarregaComboConcelhos(escolaDados.Id_Distrito)
        cmbConcelho.SelectedValue = escolaDados.Id_Concelho
        CarregaComboFreguesias(escolaDados.Id_Concelho)
        cmbFreguesiaEscola.SelectedValue = escolaDados.Id_Freguesia

        inicio = False

        txt1ParteCodigoMISI.Text = escolaDados.CodigoEscolaMISI
        ' Only non-null values are copied. On DBNull the box keeps its current text.
        If escolaDados.NomeEscola IsNot DBNull.Value Then
            txt2ParteCodigoMISI.Text = escolaDados.NomeEscola
        End If
        If escolaDados.Fk_EscolaMISIHasValue Then
            idEscolaMISI = escolaDados.Fk_EscolaMISI
        End If
        If escolaDados.DataPortariaHasValue Then
            mkbDataPortaria.Text = escolaDados.DataPortaria
        End If

        Dim CP As DTOCodigoPostal
        ' A missing postal code ID is looked up as 0.
        CP = sUtil.DaDadosCodigoPostal(sUtil.TryGetValue(escolaDados.Id_Codigo_Postal, 0))
        txt1ParteCodigoPostalEscola.Text = CP.CP4
        txt2ParteCodigoPostalEscola.Text = CP.CP3
        txtCodigoPostalLocalidade.Text = CP.Localidade

        ' Any value other than "M", including blank, selects the feminine option, so one radio
        ' of each pair is always checked after loading.
        If Trim(escolaDados.Sexo_Cd) = "M" Then
            rbtOrgaoGestaoMasculino.Checked = True
        Else
            rbtOrgaoGestaoFeminino.Checked = True
        End If

        If Trim(escolaDados.Sexo_Sa) = "M" Then
            rbtServicoAdministrativoMasculino.Checked = True
        Else
            rbtServicoAdministrativoFeminino.Checked = True
        End If

        If Trim(escolaDados.SexoTesoureiro) = "M" Then
            rbtSexoTesoureiroM.Checked = True
        Else
            rbtSexoTesoureiroF.Checked = True
        End If

        If escolaDados.Data_Inicio_ActividadeHasValue Then
            mkbDataInicioActividade.Text = escolaDados.Data_Inicio_Actividade.ToShortDateString
        End If

        PreencheBindings()

        ' Read after PreencheBindings, because the combo has no selection until the binding to
        ' Fk_Dre exists. This is the baseline btnGuardar_Click compares against to decide
        ' whether to raise AlterouDRE.
        idDRE = cmbDireccaoRegionalEducacao.SelectedValue

        If escolaDados.EscolaPrivadaHasValue Then
            ' Without a stored value the field keeps what it held before, and that value is
            ' written back to the record on save.
            EscolaPrivada = escolaDados.EscolaPrivada
        End If

        If escolaDados.Iban IsNot DBNull.Value Then
            txtIban.Text = escolaDados.Iban
        End If
        If escolaDados.Swift_Bic IsNot DBNull.Value Then
            txtSwift.Text = escolaDados.Swift_Bic
        End If

        'Se a Escola for uma Escola Pública de Moçambique Apresenta Tb este Botao:
        If UserHelper.Escola_PortuguesaMocambique Then
            btEscolasClassifOrg.Visible = True

            'Define a nova largura do textBox2:
            If Not larguraNumeroClienteAjustada Then
                larguraNumeroClienteAjustada = True
            With txtNumeroCliente
                ' Narrows the client number box to leave room for the extra button. For
                ' example, width 300, button width 80 and left margin 3 give 217.
                .Width = .Width - (btEscolasClassifOrg.Width + btEscolasClassifOrg.Margin.Left)
            End With
            End If
        End If

        DefineAcesso()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' Carrega a combo "cmbConcelho" com todos os Concelhos referentes ao Distrito passado como parametro</summary>
    ''' <param name="IDDistrito">ID do Distrito</param>
    Private Sub CarregaComboConcelhos(ByVal IDDistrito As Integer)
        Dim tabela As New DataTable
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()
        For Each item As DTOConcelho In ServicoComboBox.DaListaConcelhos(IDDistrito)
            tabela.Rows.Add(item.PK_Concelho, item.Concelho)
            tabela.AcceptChanges()
        Next
        ' Reset to the sentinel whenever the municipality list is replaced. The next
        ' municipality selection then always reloads the parishes, even if its ID equals the
        ' one handled before.
        cmbConcelho.DisplayMember = "Descricao"
        cmbConcelho.ValueMember = "ID"
        cmbConcelho.DataSource = tabela.DefaultView
        cmbConcelho.SelectedIndex = -1
        cmbConcelho.Tag = -1000
    End Sub

    ''' <summary>
    ''' Carrega a combo "cmbFreguesia" com todos as Freguesia referentes ao Concelho passado como parametro</summary>
    ''' <param name="IDConcelho">ID do Concelho</param>
    Private Sub CarregaComboFreguesias(ByVal IDConcelho As Integer)
        Dim tabela As New DataTable
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()
        For Each item As DTOFreguesia In ServicoComboBox.DaListaFreguesias(IDConcelho)
            tabela.Rows.Add(item.PK_Freguesia, item.Freguesia)
            tabela.AcceptChanges()
        Next
        cmbFreguesiaEscola.DataSource = tabela.DefaultView
        cmbFreguesiaEscola.DisplayMember = "Descricao"
        cmbFreguesiaEscola.ValueMember = "ID"
        cmbFreguesiaEscola.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Faz os Bindings separado do resto do código para ficar mais estruturado</summary>

    Private Sub PreencheBindings()

        ' Numero do Cliente
        txtNumeroCliente.DataBindings.Clear()
        ' Clear before Add, so that calling PopulateForm again replaces the binding instead of
        ' adding a second one to the same property.
        txtNumeroCliente.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Cod_Cliente)

        'Descrição no Diario da Portaria
        txtDescricaoPortaria.DataBindings.Clear()
        txtDescricaoPortaria.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.PortariaEscola)

        'Obs Portaria
        txtObsPortaria.DataBindings.Clear()
        txtObsPortaria.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.ObsPortaria)

        'Nome da Direcção Regional Educação
        cmbDireccaoRegionalEducacao.DataBindings.Clear()
        cmbDireccaoRegionalEducacao.DataBindings.Add("SelectedValue", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Fk_Dre)

        'Nome da escola para impressao
        txtNomeEscolaParaImpressao.DataBindings.Clear()
        txtNomeEscolaParaImpressao.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.NomeEscolaImpressao)

        'Morada da Escola
        txtMoradaEscola.DataBindings.Clear()
        txtMoradaEscola.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.MoradaEscola)

        'Telefone
        txtTelefone.DataBindings.Clear()
        txtTelefone.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Telefone)

        'Telemovel
        txtTelemovel.DataBindings.Clear()
        txtTelemovel.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Telemovel)

        'Fax
        txtFax.DataBindings.Clear()
        txtFax.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Fax)

        'Email
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Email)

        'Orgao Gestao - tipo
        cmbTipoOrgaoGestao.DataBindings.Clear()
        cmbTipoOrgaoGestao.DataBindings.Add("SelectedValue", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Codigo_Orgao)

        'Orgao Gestao - nome
        txtNomeOrgaoGestao.DataBindings.Clear()
        txtNomeOrgaoGestao.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Pres_Cd)

        ' Serviço Administrativo -> Tipo
        cmbTipoServicoAdministrativo.DataBindings.Clear()
        cmbTipoServicoAdministrativo.DataBindings.Add("SelectedValue", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Codigo_Orgao_Adm)

        ' Serviço Administrativo -> Chefe 
        txtNomeServicoAdministrativo.DataBindings.Clear()
        txtNomeServicoAdministrativo.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Chefe_Adm)

        'Nome do Tesoureiro
        txtNomeTesoureiro.DataBindings.Clear()
        txtNomeTesoureiro.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Tesoureiro)

        'Nif
        txtNIF.DataBindings.Clear()
        txtNIF.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Nc)

        'Nif do Rep Entidade
        txtNIFRepresEntidade.DataBindings.Clear()
        txtNIFRepresEntidade.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.NIFRepresentanteLegal)

        'Nib
        txtNIBEscola.DataBindings.Clear()
        txtNIBEscola.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Nib)

        ' - OUTROS DADOS INICÌO *
        'Nr Alvara
        txtAlvara.DataBindings.Clear()
        txtAlvara.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.N_Alvara)

        ' Quadro Modalidade funcionamento 
        txtEscolaMin.DataBindings.Clear()
        txtEscolaMin.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.EscolaMin)
        txtEscolaSec.DataBindings.Clear()
        txtEscolaSec.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.EscolaSE)
        txtEscolaCap.DataBindings.Clear()
        txtEscolaCap.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.EscolaCap)
        txtEscolaDiv.DataBindings.Clear()
        txtEscolaDiv.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.EscolaDiv)
        txtEscolaSub.DataBindings.Clear()
        txtEscolaSub.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.EscolaSub)
        'Modalidade de Ensino
        cmbTipoContratoSREF.DataBindings.Clear()
        cmbTipoContratoSREF.DataBindings.Add("SelectedValue", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.Fk_TipoContratoME)


        ' - OUTROS DADOS FIM *
        txtLocalidadeImpressoes.DataBindings.Clear()
        txtLocalidadeImpressoes.DataBindings.Add("text", escolaDados, InovarDal.DALPESSOAL.Escola.Columns.LocalidadeImpressao)

    End Sub

    ''' <summary>
    ''' Carrega todas as combos da View</summary>
    Private Sub PreencheCombos()
        'Carregamento Normal da Combo das DREs
        Dim dsDREs = sUtil.PreencheDSComboBoxes(
                "SubSonicProviderInovarPessoal",
                InovarDal.DALPESSOAL.Tables.Dre,
                Dre.Columns.Pk_Dre,
                Dre.Columns.DreX,
                "",
                Dre.Columns.DreX)
        Gui.FillCombo(cmbDireccaoRegionalEducacao,
                          dsDREs,
                          Dre.Columns.DreX,
                          Dre.Columns.Pk_Dre)
        ' Leaves the DRE combo without a selection. The Fk_Dre binding in PreencheBindings
        ' then selects the stored value.
        cmbDireccaoRegionalEducacao.SelectedItem = Nothing

        'DISTRITOS: Carregamento Normal
        Dim dsDis = sUtil.PreencheDSComboBoxes("SubSonicProviderInovarPessoal",
                                                InovarDal.DALPESSOAL.Tables.Me_Distrito,
                                                Me_Distrito.Columns.Pk_MEDistrito,
                                                Me_Distrito.Columns.Distrito,
                                                "",
                                                Me_Distrito.Columns.Distrito)
        Gui.FillCombo(cmbDistrito,
                      dsDis,
                      Me_Distrito.Columns.Distrito,
                      Me_Distrito.Columns.Pk_MEDistrito)
        cmbDistrito.SelectedItem = Nothing
        ' -1000 is a sentinel that no real ID matches, so the first district selection after
        ' loading always differs from Tag and reloads the municipalities.
        cmbDistrito.Tag = -1000
        '########ORGÃO DE GESTÃO: tipo
        Dim dsOrgaos As DataSet = sUtil.PreencheDSComboBoxes("SubSonicProviderInovarPessoal",
                                                        InovarDal.DALPESSOAL.Tables.Orgao,
                                                        Orgao.Columns.Pk_Orgao,
                                                        Orgao.Columns.Nome_Orgao,
                                                        "",
                                                        Orgao.Columns.Nome_Orgao)
        Gui.FillCombo(cmbTipoOrgaoGestao,
                      dsOrgaos,
                      Orgao.Columns.Nome_Orgao,
                      Orgao.Columns.Pk_Orgao)
        cmbTipoOrgaoGestao.SelectedItem = Nothing


        Dim dsSaes As DataSet = sUtil.PreencheDSComboBoxes("SubSonicProviderInovarPessoal",
                                                    InovarDal.DALPESSOAL.Tables.Sae,
                                                    Sae.Columns.Pk_Sae,
                                                    Sae.Columns.Nome_Sae,
                                                    "",
                                                    Sae.Columns.Nome_Sae)
        Gui.FillCombo(cmbTipoServicoAdministrativo,
                      dsSaes,
                      Sae.Columns.Nome_Sae,
                      Sae.Columns.Pk_Sae)
        cmbTipoServicoAdministrativo.SelectedItem = Nothing

        ' Contract types come from the MISI provider. The other lists come from the staff
        ' provider.
        Dim dsTipoContratoMISI As DataSet = sUtil.PreencheDSComboBoxes("SubSonicProviderMISI",
                                                       InovarDal.DALMISI.Tables.TipoContratoME_Misi,
                                                       InovarDal.DALMISI.TipoContratoME_Misi.Columns.Pk_TipoContratoME,
                                                       InovarDal.DALMISI.TipoContratoME_Misi.Columns.Descricao,
                                                       "",
                                                       InovarDal.DALMISI.TipoContratoME_Misi.Columns.Descricao)
        Gui.FillCombo(cmbTipoContratoSREF,
                         dsTipoContratoMISI,
                         InovarDal.DALMISI.TipoContratoME_Misi.Columns.Descricao,
                         InovarDal.DALMISI.TipoContratoME_Misi.Columns.Pk_TipoContratoME)
        cmbTipoContratoSREF.SelectedItem = Nothing


    End Sub

#Region "Combos"

    Private Sub cmbDistrito_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrito.SelectedValueChanged
        ' Ignores events with no selection, which would make the CInt below fail on Nothing.
        ' Also ignores every event raised while PopulateForm is loading.
        If cmbDistrito.SelectedItem IsNot Nothing AndAlso inicio = False Then
            ' Tag holds the last ID handled, so repeated SelectedValueChanged events for the
            ' same district skip the reload.
            If CInt(cmbDistrito.Tag) <> CInt(cmbDistrito.SelectedValue) Then
                cmbDistrito.Tag = cmbDistrito.SelectedValue
                CarregaComboConcelhos(cmbDistrito.SelectedValue)
            End If
        End If
    End Sub

    Private Sub cmbConcelho_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConcelho.SelectedValueChanged
        If cmbConcelho.SelectedItem IsNot Nothing AndAlso inicio = False Then
            If CInt(cmbConcelho.Tag) <> CInt(cmbConcelho.SelectedValue) Then
                cmbConcelho.Tag = cmbConcelho.SelectedValue
                CarregaComboFreguesias(cmbConcelho.SelectedValue)
            End If
        End If
    End Sub

#End Region

#Region "Diario da Portaria"

    ''' <summary>
    ''' CP1 - DA A POSSIBILIDADE DE INSERIR UM CP3 VALIDO CASO EXISTA UM CP4.
    ''' A partir deste Cp4 Todas as Moradas que possuem um Cp3 válido passam a ser escholhidas facilmente.
    ''' Ao colocar o Cp3 todos os restantes dados era Inseridos automaticamente.      
    ''' </summary>

    Private Sub txt1ParteCodigoPostalEscola_EnterKeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1ParteCodigoPostalEscola.EnterKeyDown

        Dim resultCodP As List(Of String) = New List(Of String)

        'Caso coloque um novo Cp4 Verifica estas validações:
        txt2ParteCodigoPostalEscola.Text = ""
        ' Clears CP3 and locality first, so values from the previous CP4 do not remain when
        ' the new CP4 is not found. Items 2 and 3 of a non-empty result are used as CP3 and
        ' locality.
        txtCodigoPostalLocalidade.Text = ""

        resultCodP = sUtil.ValidaCodigoPostal(txt1ParteCodigoPostalEscola.Text, "", "")
        If resultCodP.Count <> 0 Then
            txt2ParteCodigoPostalEscola.Text = resultCodP(2)
            txtCodigoPostalLocalidade.Text = resultCodP(3)

        End If
    End Sub

    'Dá possibilidade dos campos de texto ficarem vazios caso seja escolhido um CP3 não válido:
    Private Sub txt2ParteCodigoPostalEscola_EnterKeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt2ParteCodigoPostalEscola.EnterKeyDown


        Dim resultCodP As List(Of String) = New List(Of String)

        ' Clears the locality first, so that if this CP4 and CP3 pair is not found the box
        ' stays empty instead of showing the previous locality.
        txtCodigoPostalLocalidade.Text = ""

        resultCodP = sUtil.ValidaCodigoPostal(txt1ParteCodigoPostalEscola.Text, txt2ParteCodigoPostalEscola.Text, "")
        If resultCodP.Count <> 0 Then
            txtCodigoPostalLocalidade.Text = resultCodP(3)

        End If

    End Sub

#End Region

#Region "UPDATE"
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click


        'Inicio Eventuais Validações e Mensagem de Erro
        Dim ErroValidacao As New Dictionary(Of String, Boolean), NifConvertido As Integer = 0
        ' Non-numeric text leaves 0, and 0 is what gets passed to ValidaNIF. A nine-digit NIF,
        ' at most 999999999, fits in Integer.
        If IsNumeric(Me.txtNIF.Text) Then
            NifConvertido = CType(Me.txtNIF.Text, Integer)
        End If
        ' Returns before the cursor changes, before any explicit assignment to escolaDados and
        ' before Save, so an invalid NIF saves nothing.
        If Not InovarServices.GLOBAL_.UtilService.ValidaNIF(NifConvertido) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF inválido")
            Exit Sub
        End If
        ValidaEscola()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        '1 - Atribui os dados ao Objecto "Gestão -> Objecto (escolaDados)"
        'Diario Portaria:
        escolaDados.PortariaEscola = Trim(txtDescricaoPortaria.Text)

        'Para os campos obrigatorios:
        'DRE:

        If Me.cmbDireccaoRegionalEducacao.SelectedItem Is Nothing Then
            ' 0 stands for no selection, here and in every combo handled below.
            escolaDados.Fk_Dre = 0
        Else
            escolaDados.Fk_Dre = cmbDireccaoRegionalEducacao.SelectedValue
        End If

        'EscolaMISI:

        'Nesta variável fica o código de escola independentemente de ser escola pública ou privada.
        'Esta variável é utilizada para a correspondência com o MISI, no entanto só é colocada caso se trate de Cód de Escola Pública.
        'Para as escolas privadas é feita a atribuição do Cód da EscolaPrivada
        escolaDados.Fk_EscolaMISI = idEscolaMISI

        'LOCAL
        '(Funcionamento do Escola):

        'Concelho da escola: 
        If Me.cmbConcelho.SelectedItem Is Nothing Then
            escolaDados.Id_Concelho = 0
        Else
            escolaDados.Id_Concelho = cmbConcelho.SelectedValue
        End If

        'Freguesia da Escola:
        If Me.cmbFreguesiaEscola.SelectedItem Is Nothing Then
            escolaDados.Id_Freguesia = 0
        Else
            escolaDados.Id_Freguesia = cmbFreguesiaEscola.SelectedValue
        End If

        'Código Distrito:

        If Me.cmbDistrito.SelectedItem Is Nothing Then
            escolaDados.Id_Distrito = 0
        Else
            escolaDados.Id_Distrito = cmbDistrito.SelectedValue
        End If

        escolaDados.CodigoEscolaMISI = Trim(txt1ParteCodigoMISI.Text)
        escolaDados.NomeEscola = Trim(txt2ParteCodigoMISI.Text)
        escolaDados.LocalidadeImpressao = Trim(txtLocalidadeImpressoes.Text)

        Dim result As List(Of String)

        Try
            ' When the text cannot be converted, the exception is swallowed and the date is
            ' marked as having no value. An empty or invalid date therefore clears the field
            ' instead of aborting the save.
            escolaDados.DataPortaria = Utils.CDateMinha(mkbDataPortaria.Text)
        Catch ex As Exception
            escolaDados.DataPortariaHasValue = False
        End Try

        ' The list is empty when the combination is not found. Otherwise item 0 is the postal
        ' code ID. Saving with an unknown combination stores 0.
        result = sUtil.ValidaCodigoPostal(Trim(txt1ParteCodigoPostalEscola.Text), Trim(txt2ParteCodigoPostalEscola.Text), Trim(txtCodigoPostalLocalidade.Text))
        'Caso exista o Codigo Postal Vai buscar o ID_Codigo_Postal:
        If result.Count <> 0 Then
            escolaDados.Id_Codigo_Postal = CType(result(0), Integer)
        Else
            escolaDados.Id_Codigo_Postal = 0
        End If

        ' Because one radio of each pair is checked after loading, exactly one of each two
        ' assignments runs here.
        If rbtOrgaoGestaoFeminino.Checked Then
            escolaDados.Sexo_Cd = "F"
        End If
        If rbtOrgaoGestaoMasculino.Checked Then
            escolaDados.Sexo_Cd = "M"
        End If
        If rbtServicoAdministrativoFeminino.Checked Then
            escolaDados.Sexo_Sa = "F"
        End If
        If rbtServicoAdministrativoMasculino.Checked Then
            escolaDados.Sexo_Sa = "M"
        End If
        If rbtSexoTesoureiroF.Checked Then
            escolaDados.SexoTesoureiro = "F"
        End If
        If rbtSexoTesoureiroM.Checked Then
            escolaDados.SexoTesoureiro = "M"
        End If

        ' Stored without dashes. For example, "0035-0001" is saved as "00350001".
        escolaDados.Nib = Replace(txtNIBEscola.Text, "-", "")


        '############################################################################
        'Campos corrigidos: 

        escolaDados.Iban = txtIban.Text
        escolaDados.Swift_Bic = txtSwift.Text

        Try
            escolaDados.Data_Inicio_Actividade = Utils.CDateMinha(mkbDataInicioActividade.Text)
        Catch ex As Exception
            escolaDados.Data_Inicio_ActividadeHasValue = False
        End Try

        escolaDados.ObsPortaria = Trim(txtObsPortaria.Text)
        escolaDados.Cod_Cliente = Trim(txtNumeroCliente.Text)



        '######################################################################################
        '                                                                                                   '
        '################################### NOVOS CAMPOS RELATIVOS ESCOLA ####################################
        '####################################################################################################


        escolaDados.NomeEscolaImpressao = Trim(txtNomeEscolaParaImpressao.Text) 'ME - Passa para os recibos
        escolaDados.MoradaEscola = Trim(txtMoradaEscola.Text)  'ESTE CAMPO PASSA A IMPRIMIR NOS TRIBUTOS DO ENCARREGADO DE EDUCAÇÃO

        escolaDados.Telefone = Trim(txtTelefone.Text)
        escolaDados.Telemovel = Trim(txtTelemovel.Text)
        escolaDados.Fax = Trim(txtFax.Text)
        escolaDados.Email = Trim(txtEmail.Text)

        'ESTES DADOS PASSAM A CONSTAR NA AREA ADMINISTRATIVA, COM A FUNCÃO DE IMPRIMIR ESTES DADOS NA FOLHA DE ROSTO DA ESCOLA

        'N Identificação Fiscal
        escolaDados.Nc = Trim(txtNIF.Text)

        'Tipo de Contrato MISI:

        If Me.cmbTipoContratoSREF.SelectedItem Is Nothing Then
            escolaDados.Fk_TipoContratoME = 0
        Else
            escolaDados.Fk_TipoContratoME = cmbTipoContratoSREF.SelectedValue
        End If

        'ORGÃOS GESTÃO
        'Tipo orgao:
        If Me.cmbTipoOrgaoGestao.SelectedItem Is Nothing Then
            escolaDados.Codigo_Orgao = 0
        Else
            escolaDados.Codigo_Orgao = cmbTipoOrgaoGestao.SelectedValue
        End If

        escolaDados.Pres_Cd = Trim(txtNomeOrgaoGestao.Text)

        'SERVIÇO ADMINISTRATIVO
        'Tipo Serviço Administrativo:

        If Me.cmbTipoServicoAdministrativo.SelectedItem Is Nothing Then
            escolaDados.Codigo_Orgao_Adm = 0
        Else
            escolaDados.Codigo_Orgao_Adm = cmbTipoServicoAdministrativo.SelectedValue
        End If

        escolaDados.Chefe_Adm = Trim(txtNomeServicoAdministrativo.Text)


        '####################################################################################################
        '                                                                                                   '
        '###################################### FIM NOVOS CAMPOS #############################################
        '####################################################################################################

        escolaDados.EscolaPrivada = EscolaPrivada

        'Guarda os dados da Escola:
        escolaDados.Save(UserHelper.LogUtilizadorIP)
        ' Runs only when Save returns without an exception. An exception from Save also skips
        ' the DRE check below.
        CarregaVariaveisGlobais()

        'Se mudou a DRE é lançado o evento AlterouDRE:
        If idDRE <> escolaDados.Fk_Dre Then
            ' Raised only when the saved Fk_Dre differs from the value read at load or at the
            ' previous save.
            RaiseEvent AlterouDRE()
        End If

        ' Becomes the baseline for the next save, so saving again with the same DRE raises
        ' nothing.
        idDRE = escolaDados.Fk_Dre

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub


#End Region

End Class

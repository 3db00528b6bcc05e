' Loads one employee's fiscal, banking, family-allowance and meal-subsidy data into the tab's
' controls, then shows or hides the controls that depend on the session year and the school's
' currency settings. PopulateForm is the entry point. The DadosBancarios and dadosSubsidioFamiliar
' properties must be assigned before it is called. It first calls CarregaComboBoxes, which builds
' every lookup list and in turn calls PreencheComboTipoVenc and PreencheComboOrigemIRS, and only
' then copies the DTO values into controls. CalculaEscalaoAbono recomputes the per-person income
' and the allowance bracket from the income box, the descendants grid and the pregnancy checkbox.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_

Partial Public Class TabFiscal
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' Fixed group and descriptive name reported through IConfigureAccess.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Fiscal"
        End Get
    End Property

    Public Event ColocaBotaoGravarVermelho()

    ''' <summary>
    ''' PopulateForm reads this without a null check, so it must be set before PopulateForm runs.
    ''' Browsable(False) keeps it out of the designer property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property dadosSubsidioFamiliar As DALDTOs.DTOPessoalSubsidioFamiliar
        Get
            Return _dadosSubsidioFamiliar
        End Get
        Set(value As DALDTOs.DTOPessoalSubsidioFamiliar)
            _dadosSubsidioFamiliar = value
        End Set
    End Property

    ''' <summary>
    ''' Also read by PopulateForm without a null check, so it must be assigned first.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property DadosBancarios As DALDTOs.DTODadosFuncFiscaisBancarios
        Get
            Return _dadosBancarios
        End Get
        Set(value As DALDTOs.DTODadosFuncFiscaisBancarios)
            _dadosBancarios = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a String-keyed list from the service dictionary, so rows follow the dictionary's key
    ''' order. SelectedIndex = 0 picks the first entry, which assumes the dictionary returns at
    ''' least one item.
    ''' </summary>
    Private Sub PreencheComboTipoVenc()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        Dim _dic As Dictionary(Of String, String) = New PessoalAngolaService().GetTiposVencimentoMultimoeda()

        For Each _item As String In _dic.Keys
            dt.Rows.Add(_item, _dic(_item))
            dt.AcceptChanges()
        Next

        ' Binds to the DefaultView, as the other combos in this file do, rather than to the table
        ' itself.
        cmbTipoVencimento.DataSource = dt.DefaultView
        cmbTipoVencimento.DisplayMember = "Descricao"
        cmbTipoVencimento.ValueMember = "ID"
        cmbTipoVencimento.SelectedIndex = 0
        cmbTipoVencimento.Tag = "9999"
    End Sub

    ''' <summary>
    ''' Integer codes 1 to 3 with 1 as the default. PopulateForm later replaces the default with the
    ''' stored _TabelaOrigemIRS.
    ''' </summary>
    Private Sub PreencheComboOrigemIRS()
        Dim dt As New DataTable
        dt.Columns.Add("Tipo", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        dt.Rows.Add(1, "Continente")
        dt.Rows.Add(2, "RA Açores")
        dt.Rows.Add(3, "RA Madeira")

        dt.AcceptChanges()

        cmbOrigemIRS.DataSource = dt
        cmbOrigemIRS.DisplayMember = "Descricao"
        cmbOrigemIRS.ValueMember = "Tipo"
        cmbOrigemIRS.SelectedValue = 1

    End Sub

    ''' <summary>
    ''' Inicio is set True at the start and reset to False only on the last line, so an exception
    ''' partway through leaves it True.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Processo As Integer, Nome As String)

        Inicio = True
        _Processo = Processo
        _Nome = Nome

        Dim _service As PessoalServiceNew = New PessoalServiceNew
        ' The log link is shown only when the service reports identification-change entries for
        ' this employee.
        Me.LLLog.Visible = _service.CheckPessoalTemLogAlteracoesIdentificacao(IDFuncionario)

        txtCGA.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtSS.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRendimento.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRendimento_Escalao.Validator = Utils.PositiveAndNegativeDecimal_V2()
        TxtTaxaIRS.Validator = Utils.PositiveAndNegativeDecimal_V2()
        TxtNIF.Validator = Utils.PositiveInteger()
        txtValorSubRefMT.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtVencBasePT.Validator = Utils.PositiveAndNegativeDecimal_V2()


        ' Must run before any SelectedValue assignment below, because those values can only match
        ' rows once each combo has its data source.
        CarregaComboBoxes()
        ' This local shadows the property, so the DTO is read once and used throughout.
        Dim DadosBancarios As DALDTOs.DTODadosFuncFiscaisBancarios = Me.DadosBancarios

        ' Numeric and boolean DTO values are assigned to Text through VB's implicit conversion.
        TxtNumeroDependentes.Text = DadosBancarios.TotalDependentes
        Me.txtGrauIncapacidade.Text = DadosBancarios._GrauIncapacidade.GetValueOrDefault
        TxtNumeroDependentesDeficientes.Text = DadosBancarios.DependentesDeficientes
        TxtNumeroTitulares.Text = DadosBancarios.TitularesIRS
        TxtTaxaIRS.Text = DadosBancarios.TaxaIRS
        chkIsentoIRS.Checked = DadosBancarios.Isento_IRS
        ' If the stored type has no matching row, SelectedItem stays Nothing and the tooltip is
        ' not set.
        Me.cmbTipoRendimentoIRS.SelectedValue = DadosBancarios.TipoRendimento_IRS

        If cmbTipoRendimentoIRS.SelectedItem IsNot Nothing Then
            Me.ToolTip1.SetToolTip(Me.cmbTipoRendimentoIRS, Me.cmbTipoRendimentoIRS.GetItemText(cmbTipoRendimentoIRS.SelectedItem))
        End If


        Me.chkIRSArt12A.Checked = DadosBancarios._IRSArt12A

        ' Depends on the session year. For 2024 the checkbox is relabelled, and from 2025 on it is
        ' hidden. Its Checked value is still loaded from the DTO either way.
        If UserHelper.AnoCivilAtivoNaSessao = 2024 Then
            Me.chkIRSCreditoHabit.Text = "Redução titular de arrendamento"
        End If

        If UserHelper.AnoCivilAtivoNaSessao >= 2025 Then
            Me.chkIRSCreditoHabit.Visible = False
        End If

        Me.chkIRSCreditoHabit.Checked = DadosBancarios._IRSReduzTaxaCreditoHabit
        Me.chkIRSJovem.Checked = DadosBancarios._IRSReducaoJovem
        Me.cmbReducaoIRSJovem.SelectedValue = DadosBancarios._IRSReducaoJovemValor
        Me.cmbAdicionalParcelaAbat.SelectedValue = DadosBancarios._IRSAdicionalParcAbater

        Me.cmbOrigemIRS.SelectedValue = DadosBancarios._TabelaOrigemIRS

        ' The Sim/Não combos use 1 = Sim and 2 = Não. They default to 2 and switch to 1 only when
        ' the flag is True.
        Me.CmbDeclaranteDeficiente.SelectedValue = 2

        If DadosBancarios.DeclaranteDeficiente = True Then
            Me.CmbDeclaranteDeficiente.SelectedValue = 1
        End If

        Me.cmbConjugueDef.SelectedValue = 2

        If DadosBancarios._ConjugueDeficiente = True Then
            Me.cmbConjugueDef.SelectedValue = 1
        End If

        TxtNIB.Text = DadosBancarios.NIB
        txtIban.Text = DadosBancarios.IBAN
        txtSwift.Text = DadosBancarios.Codigo_SWIFT

        Me.txtIban_MT.Text = DadosBancarios._IBANMultiMoeda
        Me.txtSwift_MT.Text = DadosBancarios._BICSWIFTMultiMoeda

        TxtNIF.Text = DadosBancarios.NumContribuinte
        Me.txtNIFMT.Text = DadosBancarios._NIFMultiMoeda

        ckbAbonadoPorEstaEscola.Checked = DadosBancarios.AbonadoPorEstaEscola

        ' A positive discount checks the box and enables its text box. For example, CGA 11 gives
        ' checked and enabled, while CGA 0 gives unchecked and disabled but still shows "0".
        chkCGA.Checked = DadosBancarios.DescontoEntidade_CGA > 0
        chkSS.Checked = DadosBancarios.DescontoEntidade_SS > 0

        txtCGA.Text = DadosBancarios.DescontoEntidade_CGA
        Me.txtCGA.Enabled = DadosBancarios.DescontoEntidade_CGA > 0

        txtSS.Text = DadosBancarios.DescontoEntidade_SS
        Me.txtSS.Enabled = DadosBancarios.DescontoEntidade_SS > 0

        Me.txtNumeroSS.Text = DadosBancarios.NumeroSS_DescontaCGA

        ' The Social Security number box is shown only for employees with a CGA discount.
        Me.txtNumeroSS.Visible = chkCGA.Checked

        Dim _dtoSubFam As InovarServices.DALDTOs.DTOPessoalSubsidioFamiliar = Me.dadosSubsidioFamiliar


        Me.txtRendimento.Text = _dtoSubFam.Rendimento_Agregado
        Me.txtRendimento_Escalao.Text = _dtoSubFam.Rendimento_Escalao
        Me.txtEscalao.Text = _dtoSubFam.Escalao_Subsidio

        Me.ckbRegimeMonoparental.Checked = _dtoSubFam.Regime_Monoparental
        Me.ckbGravidez.Checked = _dtoSubFam.Situacao_Gravidez

        ' Stored before the descendant and discount loaders run.
        _IdFuncionario = IDFuncionario

        Me.CarregaDescendentes()
        Me.CarregaDescontos()

        ' Filled only when the meal-subsidy DTO exists. Otherwise dtoDiasSubRef and the weekday
        ' checkboxes keep whatever they held before.
        If DadosBancarios.DTO_SubRefDiasSemana IsNot Nothing Then
            dtoDiasSubRef = DadosBancarios.DTO_SubRefDiasSemana
            chkSubRef2.Checked = DadosBancarios.DTO_SubRefDiasSemana.Recebe_Segunda
            chkSubRef3.Checked = DadosBancarios.DTO_SubRefDiasSemana.Recebe_Terca
            chkSubRef4.Checked = DadosBancarios.DTO_SubRefDiasSemana.Recebe_Quarta
            chkSubRef5.Checked = DadosBancarios.DTO_SubRefDiasSemana.Recebe_Quinta
            chkSubRef6.Checked = DadosBancarios.DTO_SubRefDiasSemana.Recebe_Sexta
            chkRecebeMT.Checked = DadosBancarios.DTO_SubRefDiasSemana._RecebeMultiMoeda
            txtValorSubRefMT.Text = DadosBancarios.DTO_SubRefDiasSemana._ValorMultiMoeda
        End If

        Me.chkSFNDuodecimos.Checked = DadosBancarios._SFNDuodecimos

        Me.cmbTipoVencimento.SelectedValue = DadosBancarios._TipoVencimentoMultimoeda
        Me.txtVencBasePT.Text = DadosBancarios._VencimentoBaseParaVencExtra
        ' Runs after the salary type and base value are in place, so visibility reflects the
        ' loaded data.
        MostraEscondeVencBasePT()

        ' Runs before the currency-specific visibility changes below, which then set those
        ' controls' Visible state again.
        DefineAcesso()

        'Se Escola multimoeda mostra tudo relaciona com SMT

        lblValorFixoSubRef.Visible = False

        ' For multi-currency schools, reveals the second-currency NIF, IBAN/SWIFT and meal-subsidy
        ' fields and labels them with the currency code. It also repositions the SS checkbox.
        If UserHelper.EscolaMultiMoeda Then
            Me.lblIBAN_MT.Visible = True
            Me.txtIban_MT.Visible = True
            Me.txtSwift_MT.Visible = True
            Me.lblIBAN.Text = "IBAN/SWIFT (€)"

            Me.lblNIFMT.Visible = True
            Me.txtNIFMT.Visible = True

            Me.chkRecebeMT.Visible = True
            ' The value box is only made visible here; it is not hidden when the box is unchecked.
            If chkRecebeMT.Checked Then
                Me.txtValorSubRefMT.Visible = True
            End If

            Me.chkSS.Text = "SS/INSS"
            Me.chkSS.Left = 264
            Me.chkSS.Width = 66

            Me.GBSFN.Visible = True

            ToolTip1.SetToolTip(txtValorSubRefMT, "Valor Diário do Subsídio de Refeição (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")")
            Me.chkRecebeMT.Text = "Subsídio Refeição em " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""
            lblNIFMT.Text = "NIF (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
            lblIBAN_MT.Text = "IBAN/SWIFT (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
            Label36.Text = "NIF (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
            Label38.Text = "IBAN/SWIFT (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"

            ' Only São Tomé multi-currency schools get the per-subsidy currency options for
            ' holiday and Christmas pay.
            If UserHelper.EscolaPortuguesaSaoTomePrincipe Then
                Me.GBSFN.Text = "Subsídio de Férias/Natal"
                Me.pnlSFNemSTD.Visible = True
                Me.chkFeriasSTD.Checked = DadosBancarios._RecebeSubFeriasEmMultiMoeda
                Me.chkNatalSTD.Checked = DadosBancarios._RecebeSubNatalEmMultiMoeda


            End If

        Else
            Me.lblIBAN_MT.Visible = False
            Me.txtIban_MT.Visible = False
            Me.txtSwift_MT.Visible = False

            Me.lblNIFMT.Visible = False
            Me.txtNIFMT.Visible = False

            Me.chkRecebeMT.Visible = False
            Me.txtValorSubRefMT.Visible = False

            Me.GBSFN.Visible = False
        End If



        ' Applied after the multi-currency branch, so for Angola the meal-subsidy currency
        ' controls are visible even when EscolaMultiMoeda is false and chkRecebeMT is unchecked.
        If UserHelper.EscolaPortuguesaAngola Then
            Me.chkRecebeMT.Visible = True

            Me.lblValorFixoSubRef.Visible = False
            Me.txtValorSubRefMT.Visible = True

        End If
        Inicio = False

    End Sub

    ''' <summary>
    ''' Divides household income by a divisor that starts at 1 and adds 1 for each grid row flagged
    ''' Abono_Familia and 1 when pregnancy is checked. For example, income 12000 with two flagged
    ''' descendants and pregnancy gives a divisor of 4, so 3000.00. With no flagged row and no
    ''' pregnancy the per-person value stays 0 whatever the income.
    ''' </summary>
    Private Sub CalculaEscalaoAbono()
        Dim _txtRendimento As Double = 0.0
        Dim _Escalao As Integer = 1
        Dim _RendimentoEEscalao As Double = 0.0

        ' Text that is "0" or is not numeric leaves the income at 0.
        If Trim(txtRendimento.Text) <> "0" Then
            If IsNumeric(txtRendimento.Text) Then
                _txtRendimento = CDbl(txtRendimento.Text)
            End If
        End If
        Dim _temdescendentenoAbono As Boolean = False

        For Each drw As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescendentes.Rows
            ' Every row's Tag must hold a DTOPessoalDescendentes. A Tag of another type makes
            ' CType throw, and a Nothing Tag fails on the Abono_Familia read.
            Dim _dadosdescendente As DALDTOs.DTOPessoalDescendentes = CType(drw.Tag, DALDTOs.DTOPessoalDescendentes)

            If _dadosdescendente.Abono_Familia Then
                _Escalao = _Escalao + 1
                _temdescendentenoAbono = True
            End If

        Next

        Dim _GravidezMonoparental As Boolean = ckbGravidez.Checked

        If _GravidezMonoparental = True Then
            _temdescendentenoAbono = True
            _Escalao = _Escalao + 1
        End If

        If _temdescendentenoAbono = True Then
            ' Rounded to 2 decimals through UtilService before the bracket lookup.
            _RendimentoEEscalao = UtilService.Arredonda(_txtRendimento / _Escalao, 2)

        End If

        Me.txtRendimento_Escalao.Text = _RendimentoEEscalao
        ' The bracket comes from the service, using the session year and the rounded per-person
        ' value.
        Me.txtEscalao.Text = ServicoSubFamiliar.DaEscalaoAbono(UserHelper.AnoCivilAtivoNaSessao, _RendimentoEEscalao)

    End Sub

    ''' <summary>
    ''' Creates a fresh DataTable for each combo, so calling this again replaces the earlier lists.
    ''' </summary>
    Private Sub CarregaComboBoxes()
        Dim _cb As DataTable
        Dim _cbRendas As DataTable

        Dim _cbi12 As DataTable
        Dim dtSimNao As DataTable
        _cb = New DataTable

        _cb.Columns.Add("ID", GetType(Integer))
        _cb.Columns.Add("Descricao", GetType(String))
        _cb.AcceptChanges()

        _cb.Rows.Add(1, "Sim")
        _cb.Rows.Add(2, "Não")

        _cb.AcceptChanges()

        CmbDeclaranteDeficiente.DataSource = _cb.DefaultView
        CmbDeclaranteDeficiente.DisplayMember = "Descricao"
        CmbDeclaranteDeficiente.ValueMember = "ID"
        CmbDeclaranteDeficiente.SelectedItem = 0

        'Tipo de renda para IRS
        _cbRendas = New DataTable
        _cbRendas.Columns.Add("ID", GetType(String))
        _cbRendas.Columns.Add("Descricao", GetType(String))
        _cbRendas.AcceptChanges()

        ' The list of income types is always requested with the argument 2013, whatever the
        ' session year.
        Dim _dicionarioTiposIRS As Dictionary(Of String, String) = New IRSService().GetListaTiposRendimentosIRS(2013)

        For Each _tipo As String In _dicionarioTiposIRS.Keys
            _cbRendas.Rows.Add(_tipo, _dicionarioTiposIRS(_tipo))
        Next

        cmbTipoRendimentoIRS.DataSource = _cbRendas.DefaultView
        cmbTipoRendimentoIRS.DisplayMember = "Descricao"
        cmbTipoRendimentoIRS.ValueMember = "ID"
        cmbTipoRendimentoIRS.SelectedItem = -1

        _cbi12 = New DataTable

        _cbi12.Columns.Add("ID", GetType(String))
        _cbi12.Columns.Add("Descricao", GetType(String))
        _cbi12.AcceptChanges()

        ' The reduction options are 0 (N/A), 25, 50, 75 and 100. 0 is the default until
        ' PopulateForm applies the stored value.
        _cbi12.Rows.Add(0, "N/A")
        _cbi12.Rows.Add(25, "25%")
        _cbi12.Rows.Add(50, "50%")
        _cbi12.Rows.Add(75, "75%")
        _cbi12.Rows.Add(100, "100%")

        cmbReducaoIRSJovem.DataSource = _cbi12.DefaultView
        cmbReducaoIRSJovem.DisplayMember = "Descricao"
        cmbReducaoIRSJovem.ValueMember = "ID"
        cmbReducaoIRSJovem.SelectedValue = 0

        Dim _dtAdicional As New DataTable

        ' Options 0 to 6, where each row's ID equals the number shown.
        _dtAdicional.Columns.Add("ID", GetType(Integer))
        _dtAdicional.Columns.Add("Descricao", GetType(Integer))

        _dtAdicional.AcceptChanges()

        _dtAdicional.Rows.Add(0, 0)
        _dtAdicional.Rows.Add(1, 1)
        _dtAdicional.Rows.Add(2, 2)
        _dtAdicional.Rows.Add(3, 3)
        _dtAdicional.Rows.Add(4, 4)
        _dtAdicional.Rows.Add(5, 5)
        _dtAdicional.Rows.Add(6, 6)


        cmbAdicionalParcelaAbat.DataSource = _dtAdicional.DefaultView
        cmbAdicionalParcelaAbat.DisplayMember = "Descricao"
        cmbAdicionalParcelaAbat.ValueMember = "ID"
        cmbAdicionalParcelaAbat.SelectedValue = 0

        dtSimNao = New DataTable

        dtSimNao.Columns.Add("ID", GetType(Integer))
        dtSimNao.Columns.Add("Descricao", GetType(String))

        dtSimNao.AcceptChanges()

        dtSimNao.Rows.Add(1, "Sim")
        dtSimNao.Rows.Add(2, "Não")
        dtSimNao.AcceptChanges()

        cmbConjugueDef.DataSource = dtSimNao.DefaultView
        cmbConjugueDef.DisplayMember = "Descricao"
        cmbConjugueDef.ValueMember = "ID"
        cmbConjugueDef.SelectedItem = -1

        ' The salary-type and IRS-origin combos are filled last, so they are ready before
        ' PopulateForm sets their values.
        PreencheComboTipoVenc()

        PreencheComboOrigemIRS()


    End Sub

End Class

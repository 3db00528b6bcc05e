' Edits one funds-requisition line, made of a rubric and an amount for each Activ field, and hands
' the edited DTO back to its caller. The caller sets ReqFundosRubrica, ListaRubricas, idReqFundos
' and NovoRegisto, then calls PopulateForm with the salary year and month. PopulateForm fills the
' rubric combo, copies the DTO into the text boxes, computes the total and applies the access and
' lock rules. BtGravar_Click copies the fields back into the DTO and persists them through the
' service when idReqFundos is set. It then closes the form and raises GravouDados.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports System.ComponentModel


Public Class JRequisicaoFundosRubrica : Inherits FormBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Raised only after the form is closed and disposed. It carries the updated DTO and the
    ''' NovoRegisto flag so the handler can tell an added line from an edited one.
    ''' </summary>
    Public Event GravouDados(ReqFRubricas As InovarServices.DALDTOs.DTORequisicaoFundosRubrica, NovoRegisto As Boolean)
    ''' <summary>
    ''' Must be set before PopulateForm: it decides whether the rubric combo is enabled and whether
    ''' the 2025 rubric exclusions are gathered.
    ''' </summary>
    Public NovoRegisto As Boolean = False
    ''' <summary>
    ''' Year and month are stored by PopulateForm and read by PreencheComboRubricas, so they stay 0
    ''' until PopulateForm runs.
    ''' </summary>
    Private _AnoVenc As Integer = 0
    Private _MesVenc As Integer = 0
    Dim ServicoReqFundos As New InovarServices.Pessoal.RequisicaoFundosService
    ''' <summary>
    ''' Attached to the save button and the form in Load. It is switched off while PopulateForm
    ''' fills controls, so filling them in code does not count as a user edit.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' When this is 0, saving calls no service and the DTO's primary key is set to 0.
    ''' </summary>
    Private _idReqFundos As Integer
    Private _ReqFundosRubrica As InovarServices.DALDTOs.DTORequisicaoFundosRubrica
    Private _ListaRubricas As List(Of InovarServices.DALDTOs.DTORubricasDescontos)

    ''' <summary>
    ''' Grupo and NomeDescritivo together are the key DefineAcesso looks up in the user's access
    ''' profiles; changing either string changes which permission applies.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Requisição de Fundos"
        End Get
    End Property

    <Browsable(False)>
    Public Property idReqFundos() As Integer
        Get
            Return _idReqFundos
        End Get
        Set(value As Integer)
            _idReqFundos = value
        End Set
    End Property

    <Browsable(False)>
    Public Property ReqFundosRubrica As InovarServices.DALDTOs.DTORequisicaoFundosRubrica
        Get
            Return _ReqFundosRubrica
        End Get
        Set(value As InovarServices.DALDTOs.DTORequisicaoFundosRubrica)
            _ReqFundosRubrica = value
        End Set
    End Property

    <Browsable(False)>
    Public Property ListaRubricas() As List(Of InovarServices.DALDTOs.DTORubricasDescontos)
        Get
            Return _ListaRubricas
        End Get
        Set(value As List(Of InovarServices.DALDTOs.DTORubricasDescontos))
            _ListaRubricas = value
        End Set
    End Property

    ''' <summary>
    ''' ReqFundosRubrica and ListaRubricas must already be set, because both are read here. The
    ''' combo is filled before its value is set, and the total is computed after the boxes are
    ''' filled. DefineAcesso runs before the payment lock, so a paid line hides the save button even
    ''' when the profile allows editing.
    ''' </summary>
    Public Sub PopulateForm(AnoVenc As Integer, MesVenc As Integer)
        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _AnoVenc = AnoVenc
        _MesVenc = MesVenc

        txtActiv190.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv191.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv192.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv197.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv198.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv199.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv957.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActiv519.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' Each label shows the value ActivService returns for the salary year; 191 and 192 also
        ' pass the school's NIF.
        lbl190.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_190(AnoVenc).ToString
        lbl191.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_191(AnoVenc, UserHelper.EscolaNIFEscola).ToString
        lbl192.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_192(AnoVenc, UserHelper.EscolaNIFEscola).ToString
        lbl197.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_197(AnoVenc).ToString
        lbl198.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_198(AnoVenc).ToString
        lbl199.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_199(AnoVenc).ToString
        lbl519.Text = InovarServices.GLOBAL_.ActivService.GetAtiv_519(AnoVenc).ToString

        ' From 2025 the 191 label and box are hidden, but their value is still loaded, summed into
        ' the total and saved.
        If AnoVenc >= 2025 Then
            lbl191.Visible = False
            txtActiv191.Visible = False
        End If

        PreencheComboRubricas()
        ' If the stored rubric was filtered out of the combo, no item ends up selected and saving
        ' asks for a rubric.
        Me.cmbRubrica.SelectedValue = ReqFundosRubrica.FK_Rubrica
        Me.txtActiv190.Text = ReqFundosRubrica.Valor_Activ190
        Me.txtActiv191.Text = ReqFundosRubrica.Valor_Activ191
        Me.txtActiv192.Text = ReqFundosRubrica.Valor_Activ192
        Me.txtActiv197.Text = ReqFundosRubrica.Valor_Activ197
        Me.txtActiv198.Text = ReqFundosRubrica.Valor_Activ198
        Me.txtActiv199.Text = ReqFundosRubrica.Valor_Activ199
        Me.txtActiv957.Text = ReqFundosRubrica.Valor_Activ957
        Me.txtActiv519.Text = ReqFundosRubrica.Valor_Activ519
        Me.txtDataPagamento.Text = ReqFundosRubrica.Data_Pagamento
        cmbRubrica.Enabled = NovoRegisto
        CalculaTotal()
        DefineAcesso()
        ' From 2017 the payment date is read-only here. If the stored date has at least 8
        ' characters, the amounts are disabled and saving is hidden, so a paid line can only be
        ' viewed.
        If _AnoVenc >= 2017 Then
            txtDataPagamento.ReadOnly = True
            If ReqFundosRubrica.Data_Pagamento.Length >= 8 Then
                GBAtividades.Enabled = False
                BtGravar.Visible = False
            End If
        End If
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table, showing each rubric as "classification » name", and binds it to
    ''' the combo.
    ''' </summary>
    Private Sub PreencheComboRubricas()
        'Cria tabela
        Dim tabela As DataTable = New DataTable()
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Valor", GetType(String))
        tabela.AcceptChanges()

        'Rubricas Trabalho Extraordinario que não existem nos ano de 2019...
        Dim listaRubricasParaRemover As New List(Of Integer)()
        ' From 2019, four rubrics looked up by internal code are gathered for exclusion.
        If _AnoVenc >= 2019 Then
            Dim utilsVenc As New InovarServices.Pessoal.UtilVencimentosService
            listaRubricasParaRemover.Add(utilsVenc.DaIDRubricaPeloCodigoInterno("ND620"))
            listaRubricasParaRemover.Add(utilsVenc.DaIDRubricaPeloCodigoInterno("ND630"))
            listaRubricasParaRemover.Add(utilsVenc.DaIDRubricaPeloCodigoInterno("ND230"))
            listaRubricasParaRemover.Add(utilsVenc.DaIDRubricaPeloCodigoInterno("ND240"))
        End If

        'Caso ano seja 25 ou superior excluir rubricas tabela de vencimentos antiga
        If _AnoVenc >= 2025 Then
            ' For a new line in 2025 or later, the rubrics the service reports for this year and
            ' month are also excluded.
            If Me.NovoRegisto Then
                Dim utilsNew As New InovarServices.Pessoal.UtilVencimentosNew
                listaRubricasParaRemover.AddRange(utilsNew.GetRubricasNaoExistemAposJulho2025_ID(_AnoVenc, _MesVenc))
            End If
        End If

        For Each item As InovarServices.DALDTOs.DTORubricasDescontos In Me.ListaRubricas

            ' Exclusions apply only to a line with no primary key yet. Example: year 2020, PK 0
            ' and an item whose FK is the ND620 id, so the item is skipped; with PK 57 the same
            ' item is kept, so an existing line can still show its saved rubric.
            If (Not (Me.ReqFundosRubrica.PK_RequisicaoFundos_Rubrica = 0 AndAlso _AnoVenc >= 2019 AndAlso listaRubricasParaRemover.Contains(item.FK_Rubrica))) Then

                tabela.Rows.Add(item.FK_Rubrica, item.Rubrica_Classificacao & " » " & item.Rubrica_Nome)
            End If

        Next

        Gui.FillCombo(cmbRubrica, tabela, "Valor", "ID")
        ' Leaves nothing selected; PopulateForm selects the stored rubric afterwards.
        cmbRubrica.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Any box whose text is empty or not numeric counts as 0. The sum is rounded to 2 places into
    ''' txtValorFolha. Example: "10", "", "x", "5" and four empty boxes give 15.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim vActiv190, vActiv191, vActiv192, vActiv197, vActiv198, vActiv199, vActiv957, vActiv519, vTotal As Double

        If IsNumeric(txtActiv190.Text) Then
            vActiv190 = txtActiv190.Text
        Else
            vActiv190 = 0
        End If

        If IsNumeric(txtActiv191.Text) Then
            vActiv191 = txtActiv191.Text
        Else
            vActiv191 = 0
        End If

        If IsNumeric(txtActiv192.Text) Then
            vActiv192 = txtActiv192.Text
        Else
            vActiv192 = 0
        End If

        If IsNumeric(txtActiv197.Text) Then
            vActiv197 = txtActiv197.Text
        Else
            vActiv197 = 0
        End If

        If IsNumeric(txtActiv198.Text) Then
            vActiv198 = txtActiv198.Text
        Else
            vActiv198 = 0
        End If

        If IsNumeric(txtActiv199.Text) Then
            vActiv199 = txtActiv199.Text
        Else
            vActiv199 = 0
        End If

        If IsNumeric(txtActiv957.Text) Then
            vActiv957 = txtActiv957.Text
        Else
            vActiv957 = 0
        End If

        If IsNumeric(txtActiv519.Text) Then
            vActiv519 = txtActiv519.Text
        Else
            vActiv519 = 0
        End If

        vTotal = vActiv190 + vActiv191 + vActiv192 + vActiv197 + vActiv198 + vActiv199 + vActiv957 + vActiv519

        txtValorFolha.Text = InovarServices.GLOBAL_.UtilService.Arredonda(vTotal, 2)
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        ' A rubric is the only required field.
        If Me.cmbRubrica.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Rubrica.")
            Exit Sub
        End If
        ' Recomputed here so the saved total matches the boxes even if Enter was never pressed.
        CalculaTotal()
        ' The rubric record loaded from the selected id supplies the designation, economic
        ' classification and flags copied into the DTO.
        Dim TabRubrica As InovarDal.DALPESSOAL.TabelaRubrica = New InovarDal.DALPESSOAL.TabelaRubrica(cmbRubrica.SelectedValue)
        Dim IdNovo As Integer = 0
        ReqFundosRubrica.FK_Rubrica = cmbRubrica.SelectedValue
        ReqFundosRubrica.Descricao_Rubrica = TabRubrica.Designacao
        ReqFundosRubrica.Sigla_Rubrica = TabRubrica.ClassificacaoEconomica
        ReqFundosRubrica.Rubrica_Docente = TabRubrica.Docente
        ReqFundosRubrica.Rubrica_Retroactivo = TabRubrica.Retroactivo
        ReqFundosRubrica.Valor_Activ190 = txtActiv190.Text
        ReqFundosRubrica.Valor_Activ191 = txtActiv191.Text
        ReqFundosRubrica.Valor_Activ192 = txtActiv192.Text
        ReqFundosRubrica.Valor_Activ197 = txtActiv197.Text
        ReqFundosRubrica.Valor_Activ198 = txtActiv198.Text
        ReqFundosRubrica.Valor_Activ199 = txtActiv199.Text
        ReqFundosRubrica.Valor_Activ957 = txtActiv957.Text
        ReqFundosRubrica.Valor_Activ519 = txtActiv519.Text
        ReqFundosRubrica.Valor_Total = txtValorFolha.Text
        ' The date is kept only if it parses and is later than 01-01-1900; otherwise an empty
        ' string is stored. For example, "31-12-1899" becomes "".
        ReqFundosRubrica.Data_Pagamento = If(IsDate(txtDataPagamento.Text) AndAlso Utils.CDateMinha(txtDataPagamento.Text) > Utils.CDateMinha("01-01-1900"), Me.txtDataPagamento.Text, "")

        ' The service receives the raw box texts together with a user name built from the caller's
        ' IP and the user's IP log. Its return value becomes the line's primary key.
        If Me.idReqFundos <> 0 Then
            IdNovo = ServicoReqFundos.ActualizaRegistoReqFundosRubrica(ReqFundosRubrica.PK_RequisicaoFundos_Rubrica, Me.idReqFundos, cmbRubrica.SelectedValue, TabRubrica.ClassificacaoEconomica, txtActiv190.Text, txtActiv191.Text, txtActiv192.Text, txtActiv197.Text, txtActiv198.Text, txtActiv199.Text, txtActiv957.Text, txtActiv519.Text, ReqFundosRubrica.Data_Pagamento, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        End If

        ' When idReqFundos is 0, IdNovo is still 0 here, so the DTO goes back with PK 0.
        ReqFundosRubrica.PK_RequisicaoFundos_Rubrica = IdNovo

        ' The form is gone before handlers run, so they should use the DTO, not this form's
        ' controls.
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados(ReqFundosRubrica, NovoRegisto)
    End Sub

    ''' <summary>
    ''' The total refreshes only when Enter is pressed in one of the eight amount boxes, not on
    ''' every keystroke.
    ''' </summary>
    Private Sub txtActivs_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtActiv198.EnterKeyDown, txtActiv197.EnterKeyDown, txtActiv192.EnterKeyDown, txtActiv191.EnterKeyDown, txtActiv199.EnterKeyDown, txtActiv957.EnterKeyDown, txtActiv519.EnterKeyDown, txtActiv190.EnterKeyDown
        CalculaTotal()
    End Sub

    Private Sub DefineAcesso()
        ' Profile checks apply only when TipoUtilizadorProgramaInovar is False; otherwise the save
        ' button keeps its visibility.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            Dim acesso As InovarServices.DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
            ' Saving is shown if the matching profile grants either edit or create permission.
            BtGravar.Visible = (acesso.PEditar OrElse acesso.PCriar)
        End If
    End Sub

    Private Sub JRequisicaoFundosRubrica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The warning is tied to the save button and to every control under the form.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub
End Class

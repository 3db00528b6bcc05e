' A form that edits one rubric line of a payroll sheet. It splits the line's amount across eight
' activity fields and reports the result back to its caller. The caller sets FDescricao,
' FDescrRubrica, ListaRubricas, idFolhaVenc and NovoRegisto, then calls PopulateForm. PopulateForm
' fills the rubric combo, loads the stored values, recalculates the total and applies access and
' lock rules. Saving copies the inputs back into FDescrRubrica and updates through the service
' only for an existing record. It then closes the form and raises GravouDados. dirtyWarning is
' armed only after population, so programmatic filling does not count as an edit.
Imports Gizmox.WebGUI.Forms
Imports System.Linq
Imports InovarMais.Core.Web
Imports InovarDal.DALPESSOAL
Imports InovarServices
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal


Public Class JFolhaVencimentoRubrica
    Inherits FormBase
    Implements IConfigureAccess

#Region "Variaveis Globais"

    ''' <summary>
    ''' Makes the rubric combo selectable and, from 2025, adds the month-dependent exclusions in
    ''' PreencheComboRubricas.
    ''' </summary>
    Public NovoRegisto As Boolean = False
    Private ServicoUtilVencFolhas As New UtilVencimentosFolhas
    ''' <summary>
    ''' Tracks unsaved edits. It is switched off while PopulateForm writes values and switched back
    ''' on at the end.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Raised after the form is closed and disposed. Handlers receive the same DTO instances the
    ''' form modified, plus NovoRegisto to tell new lines from edits.
    ''' </summary>
    Public Event GravouDados(ByVal FDescr As DTOFolhaVencimentosDescricao, ByVal FDescrRubrica As DTOFolhaVencDescrRubricas, ByVal NovoRegisto As Boolean)

    Private _AnoVenc As Integer = 0
    Private _MesVenc As Integer = 0
    ''' <summary>
    ''' Zero means the line is not yet stored: the save makes no service call and the rubric's key
    ''' is set to 0.
    ''' </summary>
    Private _idFolhaVenc As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property idFolhaVenc() As Integer
        Get
            Return _idFolhaVenc
        End Get
        Set(ByVal value As Integer)
            _idFolhaVenc = value
        End Set
    End Property
	
	Private _FDescricao As DTOFolhaVencimentosDescricao
    <System.ComponentModel.Browsable(False)>
    Public Property FDescricao() As DTOFolhaVencimentosDescricao
        Get
            Return _FDescricao
        End Get
        Set(ByVal value As DTOFolhaVencimentosDescricao)
            _FDescricao = value
        End Set
    End Property
    Private _FDescrRubrica As DTOFolhaVencDescrRubricas
    <System.ComponentModel.Browsable(False)>
    Public Property FDescrRubrica() As DTOFolhaVencDescrRubricas
        Get
            Return _FDescrRubrica
        End Get
        Set(ByVal value As DTOFolhaVencDescrRubricas)
            _FDescrRubrica = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before PopulateForm, because PreencheComboRubricas iterates it directly.
    ''' </summary>
    Private _ListaRubricas As List(Of DTORubricasDescontos)
    <System.ComponentModel.Browsable(False)>
    Public Property ListaRubricas() As List(Of DTORubricasDescontos)
        Get
            Return _ListaRubricas
        End Get
        Set(ByVal value As List(Of DTORubricasDescontos))
            _ListaRubricas = value
        End Set
    End Property

#End Region

#Region "Load/Populate da Form"

    ''' <summary>
    ''' FDescricao, FDescrRubrica and ListaRubricas must already be assigned, since they are read
    ''' without checks.
    ''' </summary>
    Public Sub PopulateForm(ByVal AnoVenc As Integer, ByVal VeioDoMenuReqFundos As Boolean, ByVal MesVenc As Integer)

        Me.Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _AnoVenc = AnoVenc
        _MesVenc = MesVenc

        ' Each activity box accepts signed decimals, so corrections can be entered as negative
        ' amounts.
        txtActiv190.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv191.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv192.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv197.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv198.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv199.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv957.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtActiv519.Validator = Utils.PositiveAndNegativeDecimal_V2()

        ' The labels show per-year reference values from ActivService; the 191 and 192 values also
        ' depend on the user's school NIF.
        lbl190.Text = GLOBAL_.ActivService.GetAtiv_190(AnoVenc).ToString()
        lbl191.Text = GLOBAL_.ActivService.GetAtiv_191(AnoVenc, UserHelper.EscolaNIFEscola).ToString()
        lbl192.Text = GLOBAL_.ActivService.GetAtiv_192(AnoVenc, UserHelper.EscolaNIFEscola).ToString()
        lbl197.Text = GLOBAL_.ActivService.GetAtiv_197(AnoVenc).ToString()
        lbl198.Text = GLOBAL_.ActivService.GetAtiv_198(AnoVenc).ToString()
        lbl199.Text = GLOBAL_.ActivService.GetAtiv_199(AnoVenc).ToString()
        lbl519.Text = GLOBAL_.ActivService.GetAtiv_519(AnoVenc).ToString

        ' From 2025 activity 191 is only hidden. Its stored value is still loaded, summed into the
        ' total and saved.
        If AnoVenc >= 2025 Then

            lbl191.Visible = False
            txtActiv191.Visible = False

        End If

        ' The combo must be filled before SelectedValue is assigned. If the stored rubric was
        ' filtered out of the list, nothing ends up selected.
        PreencheComboRubricas()

        lblNomeFolha.Text = FDescricao.Descricao_Folha
        cmbRubrica.SelectedValue = FDescrRubrica.FK_Rubrica

        txtActiv190.Text = FDescrRubrica.Activ190_Valor
        txtActiv191.Text = FDescrRubrica.Activ191_Valor
        txtActiv192.Text = FDescrRubrica.Activ192_Valor
        txtActiv197.Text = FDescrRubrica.Activ197_Valor
        txtActiv198.Text = FDescrRubrica.Activ198_Valor
        txtActiv199.Text = FDescrRubrica.Activ199_Valor
        txtActiv957.Text = FDescrRubrica.Activ957_Valor
        txtActiv519.Text = FDescrRubrica.Activ519_Valor

        'Comboboxes
        cmbRubrica.Enabled = NovoRegisto

        'Calculos
        CalculaTotal()
        ' The lock checks below run after DefineAcesso, so they can hide BtGravar even when the
        ' profile allows editing.
        DefineAcesso()

        ' From 2017, a Data_Pagamento of at least 8 characters marks the sheet as paid: the
        ' activities are frozen and saving is hidden.
        If _AnoVenc >= 2017 Then
            If FDescricao.Data_Pagamento.Length >= 8 Then
                GBAtividades.Enabled = False
                BtGravar.Visible = False
            End If
        End If

        ' When opened from the funds-request menu, the whole form is a read-only view.
        If VeioDoMenuReqFundos Then

            BtGravar.Visible = False
            Me.Enabled = False

        End If

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table shown as "classification » name". The two filters below only apply
    ''' to lines not yet stored.
    ''' </summary>
    Private Sub PreencheComboRubricas()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Integer))
        DT.Columns.Add("Valor", GetType(String))
        DT.AcceptChanges()

        Dim ListaProibidos As New List(Of Integer)

        ' From 2019, four rubrics looked up by internal code are kept out of the list.
        If _AnoVenc >= 2019 Then

            Dim UtilVenc As New UtilVencimentosService
            ListaProibidos.Add(UtilVenc.DaIDRubricaPeloCodigoInterno("ND620"))
            ListaProibidos.Add(UtilVenc.DaIDRubricaPeloCodigoInterno("ND630"))
            ListaProibidos.Add(UtilVenc.DaIDRubricaPeloCodigoInterno("ND230"))
            ListaProibidos.Add(UtilVenc.DaIDRubricaPeloCodigoInterno("ND240"))

        End If

        ' For new lines from 2025, the service supplies further rubric IDs to exclude for the
        ' given year and month.
        If _AnoVenc >= 2025 AndAlso NovoRegisto Then


            Dim UtilVencNovo = New UtilVencimentosNew
            ListaProibidos.AddRange(UtilVencNovo.GetRubricasNaoExistemAposJulho2025_ID(_AnoVenc, _MesVenc))

        End If

        For Each Rub As DTORubricasDescontos In ListaRubricas

            'Está em alteração ou NAO SAO rubricas proibidas.
            If idFolhaVenc <> 0 OrElse _AnoVenc < 2019 OrElse Not ListaProibidos.Contains(Rub.FK_Rubrica) Then
                DT.Rows.Add(Rub.FK_Rubrica, Rub.Rubrica_Classificacao + " » " + Rub.Rubrica_Nome)
            End If

        Next
        Gui.FillCombo(cmbRubrica, DT, "Valor", "ID")
        ' Clears the selection FillCombo may set, leaving PopulateForm to choose the stored
        ' rubric.
        cmbRubrica.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Empty or non-numeric boxes count as 0, and the sum is rounded to two places. For example,
    ''' 100, 20 and an empty box give 120.
    ''' </summary>
    Private Sub CalculaTotal()

        Dim Activ190 As Double = 0.00
        Dim Activ191 As Double = 0.00
        Dim Activ192 As Double = 0.00
        Dim Activ197 As Double = 0.00
        Dim Activ198 As Double = 0.00
        Dim Activ199 As Double = 0.00
        Dim Activ957 As Double = 0.00
        Dim Activ519 As Double = 0.00


        If IsNumeric(txtActiv190.Text) Then
            Activ190 = CDbl(txtActiv190.Text)
        End If
        If IsNumeric(txtActiv191.Text) Then
            Activ191 = CDbl(txtActiv191.Text)
        End If
        If IsNumeric(txtActiv192.Text) Then
            Activ192 = CDbl(txtActiv192.Text)
        End If
        If IsNumeric(txtActiv197.Text) Then
            Activ197 = CDbl(txtActiv197.Text)
        End If
        If IsNumeric(txtActiv198.Text) Then
            Activ198 = CDbl(txtActiv198.Text)
        End If
        If IsNumeric(txtActiv199.Text) Then
            Activ199 = CDbl(txtActiv199.Text)
        End If
        If IsNumeric(txtActiv957.Text) Then
            Activ957 = CDbl(txtActiv957.Text)
        End If
        If IsNumeric(txtActiv519.Text) Then
            Activ519 = CDbl(txtActiv519.Text)
        End If

        'Calcula total
        txtValorFolha.Text = GLOBAL_.UtilService.Arredonda(Activ190 + Activ191 + Activ192 + Activ197 + Activ198 + Activ199 + Activ957 + Activ519, 2)

    End Sub

    ''' <summary>
    ''' A rubric must be chosen before saving. The total is recomputed so Valor_Total matches the
    ''' boxes even if Enter was never pressed.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGravar.Click

        If cmbRubrica.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Rubrica.")
            Exit Sub
        End If

        'Calculos
        CalculaTotal()

        ' The rubric record loaded from the selected ID supplies the designation, classification
        ' and the docente and retroactive flags copied onto the DTO.
        Dim R As TabelaRubrica = New TabelaRubrica(cmbRubrica.SelectedValue)
        Dim IDRetorno As Integer = 0

        FDescrRubrica.FK_Rubrica = cmbRubrica.SelectedValue
        FDescrRubrica.Descricao_Rubrica = R.Designacao
        FDescrRubrica.Sigla_Rubrica = R.ClassificacaoEconomica
        FDescrRubrica.Rubrica_Docente = R.Docente
        FDescrRubrica.Rubrica_Retroactivo = R.Retroactivo

        ' As in CalculaTotal, empty or non-numeric activity boxes are saved as 0.
        FDescrRubrica.Activ190_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv190.Text, True))
        FDescrRubrica.Activ191_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv191.Text, True))
        FDescrRubrica.Activ192_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv192.Text, True))
        FDescrRubrica.Activ197_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv197.Text, True))
        FDescrRubrica.Activ198_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv198.Text, True))
        FDescrRubrica.Activ199_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv199.Text, True))
        FDescrRubrica.Activ957_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv957.Text, True))
        FDescrRubrica.Activ519_Valor = CDbl(Utils.VerificaCamposTextoNormal(txtActiv519.Text, True))
        ' Parsed back from the text CalculaTotal has just written, so it reflects the rounded sum.
        FDescrRubrica.Valor_Total = CDbl(txtValorFolha.Text)

        ' Only stored lines are written here. For new lines IDRetorno stays 0.
        If Not idFolhaVenc = 0 Then

            IDRetorno = ServicoUtilVencFolhas.ActualizaRegistoFolhaVencimentosDescricaoRubrica(FDescricao.PK_FolhaVencDescricao, FDescrRubrica.PK_FolhaVencDescrRubricas, cmbRubrica.SelectedValue, R.ClassificacaoEconomica, FDescrRubrica.Activ190_Valor, FDescrRubrica.Activ191_Valor, FDescrRubrica.Activ192_Valor, FDescrRubrica.Activ197_Valor, FDescrRubrica.Activ198_Valor, FDescrRubrica.Activ199_Valor, FDescrRubrica.Activ957_Valor, FDescrRubrica.Activ519_Valor, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)

        End If

        ' The key is overwritten with whatever the update returns, or 0 for a new line.
        FDescrRubrica.PK_FolhaVencDescrRubricas = IDRetorno

        ' The form is gone before the event fires, so handlers must work from the DTOs and not
        ' from the form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(FDescricao, FDescrRubrica, NovoRegisto)
    End Sub


#End Region

#Region "Eventos"

    ''' <summary>
    ''' The total refreshes only when Enter is pressed in an activity box, not on every keystroke.
    ''' </summary>
    Private Sub txtActivs_EnterKeyDowns(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtActiv190.EnterKeyDown, txtActiv191.EnterKeyDown, txtActiv192.EnterKeyDown, txtActiv197.EnterKeyDown, txtActiv198.EnterKeyDown, txtActiv199.EnterKeyDown, txtActiv957.EnterKeyDown, txtActiv519.EnterKeyDown
        CalculaTotal()
    End Sub
    ''' <summary>
    ''' Users of the Inovar program type are left untouched. Other users get the profile whose menu
    ''' and submenu match Grupo and NomeDescritivo. Full access leaves BtGravar as it is; otherwise
    ''' its visibility follows PEditar.
    ''' </summary>
    Private Sub DefineAcesso()


        If Not UserHelper.TipoUtilizadorProgramaInovar Then

            Dim ListaPerfisAcesso = UserHelper.LPerfis_Acesso_
            Dim oAceso = ListaPerfisAcesso.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)


            If oAceso.AcessoTotal Then Exit Sub

            BtGravar.Visible = oAceso.PEditar


        End If


    End Sub

#End Region


    ''' <summary>
    ''' BtGravar is the control that shows the unsaved warning, and the whole form is watched for
    ''' changes.
    ''' </summary>
    Private Sub JFolhaVencimentoRubrica_Load(sender As Object, e As EventArgs) Handles Me.Load

        dirtyWarning.SetWarningControl(BtGravar)

        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

    End Sub

    ''' <summary>
    ''' Grupo and NomeDescritivo are the keys DefineAcesso matches against the user's access
    ''' profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Folhas de Vencimento"
        End Get
    End Property
End Class

' A dialog edits one rubric line of a funds application plan. The caller sets ListaRubricas and
' PlanoVerbasRubrica and then calls PopulateForm, which fills the rubric combo, copies the DTO's
' amounts into the text boxes and applies access rights. On save, the selected rubric's details
' are read from TabelaRubrica and written into the same DTO together with the typed amounts. That
' DTO goes to RequisicaoFundosService when idPlanoVerbas is not zero, and the form then closes and
' raises GravouDados with it. The WarningOnDirty helper is wired on Load, turned off during
' population and turned back on afterwards.
Imports InovarDal
Imports InovarServices
Public Class JPlanoAplicacaoVerbasRubrica
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Identifier of the parent plan; while it is zero, saving makes no service call.
    ''' </summary>
    Private _idPlanoVerbas As Integer
    Private ServicoReqFundos As InovarServices.Pessoal.RequisicaoFundosService = New InovarServices.Pessoal.RequisicaoFundosService
    Dim dirtyWarning As WarningOnDirty = New WarningOnDirty

    Public ReadOnly Property Grupo() As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Requisição de Fundos"
        End Get
    End Property

    ''' <summary>
    ''' Evento de quando foram gravados os dados da rubrica.
    ''' </summary>
    Public Event GravouDados(Plano As InovarServices.DALDTOs.DTOPlanoAplicacaoVerbasRubrica)

    <ComponentModel.Browsable(False)>
    Public Property idPlanoVerbas As Integer
        Get
            Return _idPlanoVerbas
        End Get
        Set(value As Integer)
            _idPlanoVerbas = value
        End Set
    End Property

    Private _PlanoVerbasRubrica As DALDTOs.DTOPlanoAplicacaoVerbasRubrica
    <ComponentModel.Browsable(False)>
    Public Property PlanoVerbasRubrica As DALDTOs.DTOPlanoAplicacaoVerbasRubrica
        Get
            Return _PlanoVerbasRubrica
        End Get
        Set(value As DALDTOs.DTOPlanoAplicacaoVerbasRubrica)
            _PlanoVerbasRubrica = value
        End Set
    End Property

    Private _ListaRubricas As List(Of DALDTOs.DTORubricasDescontos)
    <ComponentModel.Browsable(False)>
    Public Property ListaRubricas As List(Of DALDTOs.DTORubricasDescontos)
        Get
            Return _ListaRubricas
        End Get
        Set(value As List(Of DALDTOs.DTORubricasDescontos))
            _ListaRubricas = value
        End Set
    End Property

    ''' <summary>
    ''' PlanoVerbasRubrica and ListaRubricas must both be set before this call, because they are
    ''' read without any null check.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Warnings stay off while the code fills the fields and are turned back on only after
        ' DefineAcesso has run.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.txtReqAcumulado.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtDispAcumulado.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtEncargosMes.Validator = Utils.PositiveAndNegativeDecimal_V2()

        PreencheComboRubricas()
        ' The combo is filled first so that the stored rubric id can be matched to one of its
        ' items.
        Me.cmbRubrica.SelectedValue = PlanoVerbasRubrica.FK_Rubrica

        Me.txtReqAcumulado.Text = PlanoVerbasRubrica.Requisitado_Acumulado
        Me.txtDispAcumulado.Text = PlanoVerbasRubrica.Dispendido_Acumulado
        Me.txtEncargosMes.Text = PlanoVerbasRubrica.Encargos_Mes

        DefineAcesso()

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table in which each item's value is FK_Rubrica and its text is
    ''' classification and name joined by " » ", so classification A and name B show as "A » B".
    ''' </summary>
    Private Sub PreencheComboRubricas()
        Dim dt = New DataTable
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))
        dt.AcceptChanges()

        For Each r As DALDTOs.DTORubricasDescontos In Me.ListaRubricas
            dt.Rows.Add(r.FK_Rubrica, r.Rubrica_Classificacao & " » " & r.Rubrica_Nome)
        Next
        Gui.FillCombo(Me.cmbRubrica, dt, "Valor", "ID")
        ' The combo starts with nothing selected, and PopulateForm then selects the DTO's rubric.
        Me.cmbRubrica.SelectedItem = Nothing
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        ' A rubric is required; without one, nothing is changed and the dialog stays open.
        If Me.cmbRubrica.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Rubrica.")
            Exit Sub
        End If

        ' The rubric record for the selected id supplies the designation, economic classification
        ' and the docente and retroactive flags that are copied into the DTO.
        Dim tR = New DALPESSOAL.TabelaRubrica(Me.cmbRubrica.SelectedValue)

        Dim idPlano As Integer = 0

        PlanoVerbasRubrica.FK_Rubrica = Me.cmbRubrica.SelectedValue
        PlanoVerbasRubrica.Descricao_Rubrica = tR.Designacao
        PlanoVerbasRubrica.Sigla_Rubrica = tR.ClassificacaoEconomica
        PlanoVerbasRubrica.Rubrica_Docente = tR.Docente
        PlanoVerbasRubrica.Rubrica_Retroactivo = tR.Retroactivo
        PlanoVerbasRubrica.Requisitado_Acumulado = Me.txtReqAcumulado.Text
        PlanoVerbasRubrica.Dispendido_Acumulado = Me.txtDispAcumulado.Text
        PlanoVerbasRubrica.Encargos_Mes = Me.txtEncargosMes.Text

        ' When idPlanoVerbas is zero, the service is not called, idPlano stays 0, and the DTO's
        ' key is set to 0.
        If idPlanoVerbas <> 0 Then
            idPlano = ServicoReqFundos.ActualizaRegistoAplicacaoVerbasRubrica(PlanoVerbasRubrica.PK_PlanoAplicacaoVerbasRubrica, idPlanoVerbas, Me.cmbRubrica.SelectedValue, tR.ClassificacaoEconomica,
                                                                              Me.txtReqAcumulado.Text, Me.txtDispAcumulado.Text, Me.txtEncargosMes.Text,
                                                                              Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        End If

        ' The value returned by the service becomes the DTO's primary key.
        PlanoVerbasRubrica.PK_PlanoAplicacaoVerbasRubrica = idPlano

        Me.Close()
        Me.Dispose()

        ' Raised after Close and Dispose; handlers receive the same DTO instance the caller
        ' assigned, now updated.
        RaiseEvent GravouDados(PlanoVerbasRubrica)
    End Sub

    Private Sub DefineAcesso()
        ' Only users for whom TipoUtilizadorProgramaInovar is False go through the profile check;
        ' for other users the button's visibility is not changed here.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            ' Find returns Nothing when no entry matches, and the save button is then hidden.
            Dim Acesso As DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            ' The button is shown only when a profile entry matches both Grupo and NomeDescritivo
            ' and that entry grants PEditar.
            Me.BtGravar.Visible = (Acesso IsNot Nothing AndAlso (Acesso.PEditar OrElse Acesso.PEditar))
        End If
    End Sub

    Private Sub JPlanoAplicacaoVerbasRubrica_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' BtGravar is registered as the helper's warning control, and the form's controls are then
        ' hooked up to its dirty handlers.
        dirtyWarning.SetWarningControl(Me.BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class

' Edits one discount record held in Detalhe. PopulateForm copies the record into the controls, and
' the postal-code fields are resolved through UtilService as the user types or picks from a lookup
' dialog. The save button validates the form, writes it back into the same object and persists it.
' IDCodigoPostal is shared state linking the postal-code handlers to the save. Detalhe must be set
' and PopulateForm called before showing, or the fields stay empty. After saving, either answer to
' the prompt closes the form and raises GravouDesconto.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarDal.DALMISI

Public Class JEditarDesconto
    Inherits FormWithAnoLectivo

    Public Event GravouDesconto()
    Dim ServicoDesconto As New DescontosService()
    Dim ServicoUtil As New GLOBAL_.UtilService()

    ''' <summary>
    ''' Tied in Load to CmdGravar and every control on the form. PopulateForm switches it off while
    ''' filling so that loading is not treated as an edit.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    Dim _Detalhe As DALDTOs.DTODescontos
    <ComponentModel.Browsable(False)> _
    Public Property Detalhe() As DALDTOs.DTODescontos
        Get
            Return _Detalhe
        End Get
        Set(value As DALDTOs.DTODescontos)
            _Detalhe = value
        End Set
    End Property

    ''' <summary>
    ''' Key of the postal code currently shown, with 0 meaning none. FillTextBoxes, both Valida
    ''' routines and InsereCodigoPostal set it, and the save recomputes it.
    ''' </summary>
    Dim IDCodigoPostal As Integer = 0

#Region "Preenche listas"
    ''' <summary>
    ''' Clears the selection so nothing is chosen until FillTextBoxes sets SelectedValue from the
    ''' record.
    ''' </summary>
    Private Sub PreencheComboTipo()
        Me.CmbTipo.DataSource = DescontosService.GetTiposDesconto("ID", "Descricao").DefaultView
        Me.CmbTipo.DisplayMember = "Descricao"
        Me.CmbTipo.ValueMember = "ID"
        Me.CmbTipo.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Looks up by both CP4 and CP3. The result list is read by position: 0 is the key, 2 is CP3
    ''' and 3 is the locality. With no match the locality stays blank and IDCodigoPostal keeps its
    ''' previous value.
    ''' </summary>
    Private Sub ValidaCP3()
        Dim Result As New List(Of String)
        Me.TxtCPLocalidade.Text = ""
        Result = ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, Me.TxtCP3.Text, "")
        If Result.Count <> 0 Then
            ' The string is converted implicitly to the Integer field.
            IDCodigoPostal = Result(0)
            Me.TxtCPLocalidade.Text = Result(3)
        End If
    End Sub
    ''' <summary>
    ''' Looks up by CP4 alone, so CP3 is cleared first and refilled from the first match.
    ''' </summary>
    Private Sub ValidaCP4()
        Dim Result As New List(Of String)
        Me.TxtCP3.Text = ""
        Me.TxtCPLocalidade.Text = ""
        Result = ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, "", "")
        If Result.Count <> 0 Then
            IDCodigoPostal = Result(0)
            Me.TxtCP3.Text = Result(2)
            Me.TxtCPLocalidade.Text = Result(3)
        End If
    End Sub
#End Region

#Region "Loads Form"

    Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        ' Warnings stay off until every field is filled, then go back on at the end.
        Me.dirtyWarning.SetWarningsToEnableTo(False)

        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        Me.txtNIF.Validator = Utils.PositiveInteger()
        Me.txtArredondamento.Validator = Utils.PositiveInteger()
        ' Unlike NIF and rounding, the discount value may be negative.
        Me.txtValorDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.PreencheComboTipo()
        Me.FillTextBoxes()
        ' The accounting classification group is shown only when UserHelper.EscolaMultiMoeda is
        ' true.
        Me.GBPoc.Visible = UserHelper.EscolaMultiMoeda
        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub FillTextBoxes()
        If Not _Detalhe Is Nothing Then

            Me.txtAbreviatura.Text = _Detalhe.Abreviatura
            Me.txtDesconto.Text = _Detalhe.Desconto
            Me.txtNIB.Text = _Detalhe.NumConta
            Me.txtSwift.Text = _Detalhe._BICSwift
            Me.txtNIF.Text = _Detalhe.NumCF

            Me.TxtMorada.Text = _Detalhe.Morada
            Me.txtMorada2.Text = _Detalhe.Morada2

            IDCodigoPostal = _Detalhe.FK_CodigoPostal

            ' A key of 0 skips the lookup and leaves the postal fields as they are.
            If Not IDCodigoPostal = 0 Then
                Dim Codigo As New T_Codigos_Postai(IDCodigoPostal)
                Me.TxtCP3.Text = Codigo.CP3
                Me.TxtCP4.Text = Codigo.Codigo
                Me.TxtCPLocalidade.Text = Codigo.Localidade
            End If

            Me.txtEmail.Text = _Detalhe.Email
            Me.CmbTipo.SelectedValue = _Detalhe.Desconta_ValorPerc
            Me.txtValorDesconto.Text = _Detalhe.Valor_Descontar
            Me.txtArredondamento.Text = _Detalhe.Casas_Arredondar

            ' Only types 1 and 2 let the user edit the abbreviation and name. Every other type
            ' shows them read-only.
            Select Case _Detalhe.TipoDesconto
                Case 1, 2
                    Me.txtAbreviatura.ReadOnly = False
                    Me.txtDesconto.ReadOnly = False
                Case Else
                    Me.txtAbreviatura.ReadOnly = True
                    Me.txtDesconto.ReadOnly = True
            End Select
            Me.txtPOCD.Text = _Detalhe._ClassifPOC_D
            Me.txtPOCND.Text = _Detalhe._ClassifPOC_ND

        End If
    End Sub

#End Region

#Region "Campos IDs"
    ''' <summary>
    ''' Enter and LostFocus both run the lookup, so pressing Enter and then leaving the field
    ''' queries twice.
    ''' </summary>
    Private Sub TxtCP4_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtCP4.EnterKeyDown
        ValidaCP4()
    End Sub
    Private Sub TxtCP3_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtCP3.EnterKeyDown
        ValidaCP3()
    End Sub
    Private Sub TxtCP3_LostFocus(sender As Object, e As EventArgs) Handles TxtCP3.LostFocus
        ValidaCP3()
    End Sub

    Private Sub TxtCP4_LostFocus(sender As Object, e As EventArgs) Handles TxtCP4.LostFocus
        ValidaCP4()
    End Sub
#End Region

#Region "Header/Bottom Buttons"

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        ' Checks run in order: abbreviation present, abbreviation not taken (the record's own key
        ' is passed too), name present. The first failure stops the save.
        If Trim(txtAbreviatura.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Abreviatura do Desconto.")
            Exit Sub
        End If

        If ServicoDesconto.VerificaJaExisteDesconto(_Detalhe.PK_Desconto, Me.txtAbreviatura.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Já existe este desconto.")
            Exit Sub
        End If

        If Trim(Me.txtDesconto.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Nome do Desconto.")
            Exit Sub
        End If


        ' Resolves the postal code again from all three fields. If nothing matches, no postal
        ' code is saved.
        Dim Result As List(Of String) = ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, Me.TxtCP3.Text, Me.TxtCPLocalidade.Text)

        ' This overrides any key picked earlier from the dialog or typed lookups.
        If Result.Count > 0 Then
            IDCodigoPostal = Result(0)
        Else
            IDCodigoPostal = 0
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim LO As String
        Dim LD As Double

        ' Defaults apply when the combo is empty or the text is not numeric. For example, a blank
        ' rounding gives 2 places and "abc" as the value gives 0.
        Dim LA As Integer = 2
        Dim Log As String = UserHelper.LogUtilizadorIP

        LO = DescontosService.TipoDesconto.Percentagem.Id
        LD = 0.0
        If Me.CmbTipo.SelectedItem IsNot Nothing Then
            LO = Me.CmbTipo.SelectedValue
        End If

        If IsNumeric(Me.txtValorDesconto.Text) Then
            LD = Me.txtValorDesconto.Text
        End If
        If IsNumeric(Me.txtArredondamento.Text) Then
            LA = Me.txtArredondamento.Text
        End If

        _Detalhe.Abreviatura = Me.txtAbreviatura.Text
        _Detalhe.Desconto = Me.txtDesconto.Text
        _Detalhe.NumConta = Me.txtNIB.Text
        _Detalhe._BICSwift = Me.txtSwift.Text
        _Detalhe.NumCF = Me.txtNIF.Text

        _Detalhe.Morada = Me.TxtMorada.Text
        _Detalhe.Morada2 = Me.txtMorada2.Text
        _Detalhe.FK_CodigoPostal = IDCodigoPostal
        _Detalhe.Email = Me.txtEmail.Text

        _Detalhe.Desconta_ValorPerc = LO
        _Detalhe.Valor_Descontar = LD
        _Detalhe.Casas_Arredondar = LA
        _Detalhe._ClassifPOC_D = Me.txtPOCD.Text
        _Detalhe._ClassifPOC_ND = Me.txtPOCND.Text

        ' The record is stored before the question, so it is saved whichever answer is given.
        ServicoDesconto.GravaDesconto(_Detalhe, Log)

        MyMsg.YN("Pretende que as alterações efetuadas fiquem refletidas em todos os trabalhadores que descontam para esta entidade?",
                 Sub()
                     ' Answering yes pushes the key, abbreviation, type and value to the workers
                     ' linked to this entity.
                     ServicoDesconto.AtualizaTipoDescontoPessoal(_Detalhe.PK_Desconto, _Detalhe.Abreviatura, LO, LD, Log)
                     CloseWithEvent()
                 End Sub,
                 Sub()
                     CloseWithEvent()
                 End Sub)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The form is closed and disposed before the event is raised, so listeners react only after
    ''' the editor is gone.
    ''' </summary>
    Private Sub CloseWithEvent()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDesconto()
    End Sub

#End Region

#Region "Button Codigos Postais"
    ''' <summary>
    ''' The dialog opens with the current postal values. Its EscolheuCodigoPostal event is routed to
    ''' InsereCodigoPostal.
    ''' </summary>
    Private Sub btProcurarLocalidade_Click(sender As Object, e As EventArgs) Handles btProcurarLocalidade.Click
        Dim jEscolherLocalidade As New JLocalidades
        jEscolherLocalidade.ValorCP4 = Me.TxtCP4.Text
        jEscolherLocalidade.ValorCP3 = Me.TxtCP3.Text
        jEscolherLocalidade.ValorLocalidade = Me.TxtCPLocalidade.Text
        jEscolherLocalidade.PopulateForm()
        AddHandler jEscolherLocalidade.EscolheuCodigoPostal, AddressOf InsereCodigoPostal
        jEscolherLocalidade.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sets the fields and key straight from the dialog without a new lookup. The save still
    ''' resolves them again from the three fields.
    ''' </summary>
    Private Sub InsereCodigoPostal(ByVal ID As Integer, ByVal CP4 As Integer, ByVal CP3 As String, ByVal Localidade As String)
        Me.TxtCP4.Text = CP4
        Me.TxtCP3.Text = CP3
        Me.TxtCPLocalidade.Text = Localidade
        IDCodigoPostal = ID

    End Sub
#End Region

    ''' <summary>
    ''' Registers the save button as the dirty indicator and watches every control under the form.
    ''' </summary>
    Private Sub JEditarDesconto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub
End Class

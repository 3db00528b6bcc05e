Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>
''' Edits one band of the family allowance table, held in Detalhe, and saves it through the subsidy
''' service. The caller sets Detalhe and calls PopulateForm, which attaches validators to the five
''' boxes, copies the band into them and relabels the month bands by the session's civil year. The
''' Load handler links the dirty warning to the save button and the form's controls. Clicking save
''' reads the boxes back into Detalhe, saves it with the user's log IP, closes the form and raises
''' GravouSubsidioFamiliar.
''' </summary>
Public Class JEditarTabelaSubFamiliar
    Inherits FormWithAnoLectivo
    Public Event GravouSubsidioFamiliar()
    Dim ServicoSubsidio As New InovarServices.Pessoal.SubsidioFamiliarService
    ''' <summary>
    ''' Shared by the Load handler, which registers the save button and the form's controls with it,
    ''' and by PopulateForm, which switches its warnings off and on.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty

    Dim _Detalhe As DTOTabelaSubsidioFamiliar
    <System.ComponentModel.Browsable(False)> Public Property Detalhe As DTOTabelaSubsidioFamiliar
        Get
            Return _Detalhe
        End Get
        Set(ByVal value As DTOTabelaSubsidioFamiliar)
            _Detalhe = value
        End Set
    End Property

    ''' <summary>
    ''' Set Detalhe before calling this. If it is Nothing, the boxes stay empty.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Warnings stay off while the boxes are filled and the labels changed, and are turned back
        ' on only at the end of this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' All five boxes get the same validator, whose name says it accepts signed decimals, so a
        ' negative limit or amount is not refused at this step.
        txtDe.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtAte.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtMais12Meses.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtEntre12e36.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtAte12Meses.Validator = Utils.PositiveAndNegativeDecimal_V2

        FillTextBoxes()

        ' Before 2017 there are only two bands. The middle box is hidden, but its value is still
        ' saved.
        If UserHelper.AnoCivilAtivoNaSessao < 2017 Then
            lbl12e36.Visible = False
            txtEntre12e36.Visible = False
            lblMais12.Text = "Mais de 12 Meses"
        End If

        ' From 2019 the bands become 36 and 72 months. This runs after the pre-2017 check, so it
        ' is the label that finally shows.
        If UserHelper.AnoCivilAtivoNaSessao >= 2019 Then
            lb12M.Text = "Até 36 Meses"
            lbl12e36.Text = "Entre 36 e 72 Meses"
            lblMais12.Text = "Mais de 72 Meses"
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FillTextBoxes()
        ' When Detalhe is Nothing, the band label and all five boxes keep whatever they already
        ' show.
        If Not _Detalhe Is Nothing Then
            lbEscalao.Text = "Escalão " & _Detalhe.Nome_Escalao & " "
            txtDe.Text = _Detalhe.Limite_Inferior
            txtAte.Text = _Detalhe.Limite_Superior
            txtAte12Meses.Text = _Detalhe.Ate12_Meses
            txtEntre12e36.Text = _Detalhe._Entre12e36Meses
            txtMais12Meses.Text = _Detalhe.Maior12_Meses
        End If
    End Sub
    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdGravar.Click
        Dim LimiteInferior As Double = 0
        Dim LimiteSuperior As Double = 0
        Dim Ate12Meses As Double = 0
        Dim Mais12Meses As Double = 0
        Dim Entre12e36 As Double = 0

        ' Empty or non-numeric text is saved as 0.
        If IsNumeric(txtDe.Text) Then
            LimiteInferior = CDbl(txtDe.Text)
        End If

        If IsNumeric(txtAte.Text) Then
            LimiteSuperior = CDbl(txtAte.Text)
        End If

        If IsNumeric(txtAte12Meses.Text) Then
            Ate12Meses = CDbl(txtAte12Meses.Text)
        End If

        If IsNumeric(txtEntre12e36.Text) Then
            Entre12e36 = CDbl(txtEntre12e36.Text)
        End If

        If IsNumeric(txtMais12Meses.Text) Then
            Mais12Meses = CDbl(txtMais12Meses.Text)
        End If

        ' With no Detalhe, a new record is saved that has only these five values set, so its band
        ' name stays at its default.
        If _Detalhe Is Nothing Then
            _Detalhe = New DTOTabelaSubsidioFamiliar
        End If
        _Detalhe.Limite_Inferior = LimiteInferior
        _Detalhe.Limite_Superior = LimiteSuperior

        _Detalhe.Ate12_Meses = Ate12Meses
        _Detalhe._Entre12e36Meses = Entre12e36
        _Detalhe.Maior12_Meses = Mais12Meses


        ' Subscribers to GravouSubsidioFamiliar are told only after the save, Close and Dispose
        ' have run.
        ServicoSubsidio.GravaTabelaSubsidioFamiliar(_Detalhe, UserHelper.LogUtilizadorIP)
        Close()
        Dispose()
        RaiseEvent GravouSubsidioFamiliar()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs when the form loads, separately from PopulateForm, which the caller must call itself.
    ''' </summary>
    Private Sub JEditarTabelaSubFamiliar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class

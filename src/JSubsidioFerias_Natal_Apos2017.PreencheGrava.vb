' Shows the Ferias and Natal subsidy values held in DTO_VencSFN in text boxes, lets the user edit
' them, then writes them back and reports rounded totals to the parent form through events.
' PopulateForm sets validators, copies the DTO into the boxes and picks which Natal panel is
' visible from anoVencimento, locking some fields when AplicouTaxa is set. BloqueiaDados turns the
' form read-only by disabling the computed fields and hiding CmdGravar. CmdGravar_Click writes
' numeric box text back into the same DTO, derives totals and flags, closes the form and raises
' four events. DTO_VencSFN, anoVencimento, mesVencimento and AplicouTaxa are read here but set
' elsewhere in the class, so they must be set before PopulateForm runs.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports Pessoal.Fac
Imports InovarServices.GLOBAL_
Imports InovarServices
Partial Public Class JSubsidioFerias_Natal_Apos2017
  Inherits FormBase


  ''' <summary>
  ''' FKPessoal is used only to query the awaiting-retirement state; every displayed value comes
  ''' from DTO_VencSFN, not from this argument.
  ''' </summary>
  Public Sub PopulateForm(FKPessoal As Integer)
    Me.Cursor = Cursors.WaitCursor

    ' Stored in a class field for use elsewhere; nothing in this file reads it.
    _AguardaApos = sPessoal.checkPessoalAguardarAposentacao(FKPessoal)

    ' True only when the school given by UserHelper.IDDaEscola has an empty list of rubricas to
    ' which the reduction rate applies.
    _NaoTemDescontosParaTaxa = sRubr.GetListaRubricasAplicarTaxaReducao(UserHelper.IDDaEscola).Count() = 0

    ' The June-paid field is shown only for November 2013 (mesVencimento 11), but it is filled and
    ' read back in every period, hidden or not.
    If (anoVencimento = 2013 And mesVencimento = 11) Then
      lblFerias.Visible = True
      txtFeriasPagasJunho.Visible = True
    End If

    ' Day and duodecimo counts get integer validators; amounts get decimal validators that accept
    ' a sign.
    txtOutrosRendimentosFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_F.Validator = Utils.PositiveInteger
    txtVencBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDias_F.Validator = Utils.PositiveInteger
    txtSubBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtTotal_F.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesObrigatorias_F.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesFacultativas_F.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesObrigatorias_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesFacultativas_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_CorrenteAno_F.Validator = Utils.PositiveInteger
    txtNumDias_CorrenteAno_F.Validator = Utils.PositiveInteger
    txtValorTotal_CorrenteAno_F.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_AnosAnteriores_F.Validator = Utils.PositiveInteger
    txtNumDias_AnosAnteriores_F.Validator = Utils.PositiveInteger
    txtValorTotal_AnosAnteriores_F.Validator = Utils.PositiveAndNegativeDecimal_V2


    txtFeriasPagasJunho.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtOutrosRendimentosNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_N.Validator = Utils.PositiveInteger
    txtDiasTrabalho.Validator = Utils.PositiveInteger
    txtVencBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtVencBaseNatal2013.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtTaxaReducaoNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtTotal_N2013.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDias_N.Validator = Utils.PositiveInteger
    txtSubBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtSubBaseNatal2.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtTotal_N.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesObrigatorias_N.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesFacultativas_N.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesObrigatorias_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtAlteracoesFacultativas_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_CorrenteAno_N.Validator = Utils.PositiveInteger
    txtNumDias_CorrenteAno_N.Validator = Utils.PositiveInteger
    txtValorTotal_CorrenteAno_N.Validator = Utils.PositiveAndNegativeDecimal_V2
    txtNumDuodecimos_AnosAnteriores_N.Validator = Utils.PositiveInteger
    txtNumDias_AnosAnteriores_N.Validator = Utils.PositiveInteger
    txtValorTotal_AnosAnteriores_N.Validator = Utils.PositiveAndNegativeDecimal_V2


    ' With no DTO, validators, panel visibility and locks are still applied, but the boxes keep
    ' their designer text.
    If DTO_VencSFN IsNot Nothing Then
      txtOutrosRendimentosFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Ferias)
      ' Counts are assigned to Text unformatted through implicit conversion, while amounts go
      ' through FormatarTexto2CasaDecimais.
      txtNumDuodecimos_F.Text = DTO_VencSFN.Duodecimos_F
      txtVencBaseFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Ferias)
      txtNumDias_F.Text = DTO_VencSFN.Dias_F
      txtSubBaseFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Ferias)
      txtTotal_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_F)
      txtAlteracoesObrigatorias_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatorias_F)
      txtAlteracoesFacultativas_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativas_F)
      txtAlteracoesObrigatorias_F_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores)
      txtAlteracoesFacultativas_F_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores)
      txtNumDuodecimos_CorrenteAno_F.Text = DTO_VencSFN.Duodecimos_RF
      txtNumDias_CorrenteAno_F.Text = DTO_VencSFN.Dias_RF
      txtValorTotal_CorrenteAno_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RF)
      txtNumDuodecimos_AnosAnteriores_F.Text = DTO_VencSFN.Duodecimos_RAntF
      txtNumDias_AnosAnteriores_F.Text = DTO_VencSFN.Dias_RAntF
      txtValorTotal_AnosAnteriores_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RAntF)

      txtFeriasPagasJunho.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN._FeriasJAPagas)
      txtOutrosRendimentosNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Natal)
      txtNumDuodecimos_N.Text = DTO_VencSFN.Duodecimos_N

      ' This year test matches the one in CmdGravar_Click, so each Natal value is read back into
      ' the DTO field it came from. From 2013 on, DiasTrabalho_Natal is shown in
      ' txtTaxaReducaoNatal, not txtDiasTrabalho.
      If anoVencimento >= 2013 Then
        txtVencBaseNatal2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
        txtTaxaReducaoNatal.Text = DTO_VencSFN.DiasTrabalho_Natal
        txtSubBaseNatal2.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)
        txtTotal_N2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
      Else
        txtVencBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
        txtDiasTrabalho.Text = DTO_VencSFN.DiasTrabalho_Natal
        txtTotal_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
      End If

      txtNumDias_N.Text = DTO_VencSFN.Dias_N
      ' Runs for both year ranges, so from 2013 SubsidioBase_Natal appears in both txtSubBaseNatal
      ' and txtSubBaseNatal2. The save handler reads txtSubBaseNatal only for years before 2013.
      txtSubBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)
      txtAlteracoesObrigatorias_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatorias_N)
      txtAlteracoesFacultativas_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativas_N)
      txtAlteracoesObrigatorias_N_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores)
      txtAlteracoesFacultativas_N_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores)
      txtNumDuodecimos_CorrenteAno_N.Text = DTO_VencSFN.Duodecimos_RN
      txtNumDias_CorrenteAno_N.Text = DTO_VencSFN.Dias_RN
      txtValorTotal_CorrenteAno_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RN)
      txtNumDuodecimos_AnosAnteriores_N.Text = DTO_VencSFN.Duodecimos_RAntN
      txtNumDias_AnosAnteriores_N.Text = DTO_VencSFN.Dias_RAntN
      txtValorTotal_AnosAnteriores_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RAntN)
    End If

    ' For example, anoVencimento 2012 shows flpNatalAntes2013 and hides the other panel. Both are
    ' set explicitly, so the result does not depend on designer defaults.
    If anoVencimento >= 2013 Then
      flpNatalDepois2013.Visible = True
      flpNatalAntes2013.Visible = False
    Else
      flpNatalDepois2013.Visible = False
      flpNatalAntes2013.Visible = True
    End If

    ' Both branches set Enabled, so calling PopulateForm again after AplicouTaxa changes gives the
    ' right lock state.
    If AplicouTaxa Then
      txtOutrosRendimentosFerias.Enabled = False
      txtOutrosRendimentosNatal.Enabled = False
    Else
      txtOutrosRendimentosFerias.Enabled = True
      txtOutrosRendimentosNatal.Enabled = True
    End If


    ' IMPLEMENTAÇÃO DA LV 39309
    If anoVencimento >= 2018 Then
      ' From 2018 the second sub-base box is hidden and the formula labels are blanked, with
      ' lblIgual widened to keep the layout. CmdGravar_Click still reads the hidden box when its
      ' text is numeric.
      txtSubBaseNatal2.Visible = False

      lblFormulaDuoDNatal.Text = ""
      lblIgual.Text = ""
      lblIgual.Width = 128

    End If


    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Read-only mode. It disables the counts, base and total fields of both groups and hides
  ''' CmdGravar. Facultativas, sub-base, outros rendimentos, txtFeriasPagasJunho, txtDiasTrabalho
  ''' and txtVencBaseNatal2013 stay enabled, but with the button hidden their edits cannot be saved
  ''' from here.
  ''' </summary>
  Public Sub BloqueiaDados()
    txtAlteracoesObrigatorias_F.Enabled = False
    txtAlteracoesObrigatorias_F_R.Enabled = False
    txtNumDias_AnosAnteriores_F.Enabled = False
    txtNumDias_CorrenteAno_F.Enabled = False
    txtNumDias_F.Enabled = False
    txtNumDuodecimos_AnosAnteriores_F.Enabled = False
    txtNumDuodecimos_CorrenteAno_F.Enabled = False
    txtNumDuodecimos_F.Enabled = False
    txtVencBaseFerias.Enabled = False
    txtTotal_F.Enabled = False
    txtValorTotal_AnosAnteriores_F.Enabled = False
    txtValorTotal_CorrenteAno_F.Enabled = False

    txtAlteracoesObrigatorias_N.Enabled = False
    txtAlteracoesObrigatorias_N_R.Enabled = False
    txtNumDias_AnosAnteriores_N.Enabled = False
    txtNumDias_CorrenteAno_N.Enabled = False
    txtNumDias_N.Enabled = False
    txtNumDuodecimos_AnosAnteriores_N.Enabled = False
    txtNumDuodecimos_CorrenteAno_N.Enabled = False
    txtNumDuodecimos_N.Enabled = False
    txtVencBaseNatal.Enabled = False
    txtSubBaseNatal2.Enabled = False
    txtTotal_N2013.Enabled = False
    txtTaxaReducaoNatal.Enabled = False
    txtTotal_N.Enabled = False
    txtValorTotal_AnosAnteriores_N.Enabled = False
    txtValorTotal_CorrenteAno_N.Enabled = False

    ' Hiding the button is what stops a save from this form once it is in read-only mode.
    CmdGravar.Visible = False
  End Sub

  Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
    ' Valores que já não podem ser alterados, mas são retornados para a form pai para que atualize os seus valores
    ' Obrigatorias Oferias/Natal (Serão incluídas no subsidio base)
    ' Facultativas Ferias/Natal
    ' Obrigatorias Oferias/Natal Anos Anteriores
    ' Facultativas Ferias/Natal Anos Anteriores
    Dim vTotalNatalBase As Double = 0
    Dim vTotalFeriasBase As Double = 0

    ' Each paid flag is derived from its prior-years amount after the DTO has been updated.
    Dim vFeriasATermoPago As Boolean
    Dim vTotalFeriasAnosAnteriores As Double = 0
    Dim vNatalAnosAnterioresQuantidade As Double = 0
    Dim vNatalAnosAnterioresPago As Boolean

    Dim vObrigatriasNatal As Double = 0
    Dim vNatalFacultativas As Double = 0
    Dim vObrigatriasNatalAnosAnteriores As Double = 0
    Dim vNatalAnosAnterioresFacultativas As Double = 0

    ' Fim valores referidos acima

    ' With no DTO there is nothing to return, so the form just closes without raising events.
    If DTO_VencSFN Is Nothing Then
      Me.Close()
      Me.Dispose()
      Exit Sub
    End If

    ' A value is copied back only when the text is numeric. Blank or invalid text leaves the DTO's
    ' earlier value in place, so clearing a box does not zero the field. Conversion relies on
    ' implicit string-to-number coercion.
    If IsNumeric(txtOutrosRendimentosFerias.Text) Then DTO_VencSFN.OutrosRendimentos_Ferias = txtOutrosRendimentosFerias.Text
    If IsNumeric(txtNumDuodecimos_F.Text) Then DTO_VencSFN.Duodecimos_F = txtNumDuodecimos_F.Text
    If IsNumeric(txtVencBaseFerias.Text) Then DTO_VencSFN.ValorVencBase_Ferias = txtVencBaseFerias.Text
    If IsNumeric(txtNumDias_F.Text) Then DTO_VencSFN.Dias_F = txtNumDias_F.Text
    If IsNumeric(txtSubBaseFerias.Text) Then DTO_VencSFN.SubsidioBase_Ferias = txtSubBaseFerias.Text
    If IsNumeric(txtTotal_F.Text) Then DTO_VencSFN.Total_F = txtTotal_F.Text
    If IsNumeric(txtAlteracoesObrigatorias_F.Text) Then DTO_VencSFN.AlteracoesObrigatorias_F = txtAlteracoesObrigatorias_F.Text
    If IsNumeric(txtAlteracoesFacultativas_F.Text) Then DTO_VencSFN.AlteracoesFacultativas_F = txtAlteracoesFacultativas_F.Text
    If IsNumeric(txtAlteracoesObrigatorias_F_R.Text) Then DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores = txtAlteracoesObrigatorias_F_R.Text
    If IsNumeric(txtAlteracoesFacultativas_F_R.Text) Then DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores = txtAlteracoesFacultativas_F_R.Text
    If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then DTO_VencSFN.Duodecimos_RF = txtNumDuodecimos_CorrenteAno_F.Text
    If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then DTO_VencSFN.Dias_RF = txtNumDias_CorrenteAno_F.Text
    If IsNumeric(txtValorTotal_CorrenteAno_F.Text) Then DTO_VencSFN.Total_RF = txtValorTotal_CorrenteAno_F.Text
    If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then DTO_VencSFN.Duodecimos_RAntF = txtNumDuodecimos_AnosAnteriores_F.Text
    If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then DTO_VencSFN.Dias_RAntF = txtNumDias_AnosAnteriores_F.Text
    If IsNumeric(txtValorTotal_AnosAnteriores_F.Text) Then DTO_VencSFN.Total_RAntF = txtValorTotal_AnosAnteriores_F.Text

    ' Read even when the box is hidden, so the value loaded by PopulateForm goes back unchanged
    ' unless it was edited.
    If IsNumeric(Me.txtFeriasPagasJunho.Text) Then DTO_VencSFN._FeriasJAPagas = Me.txtFeriasPagasJunho.Text
    If IsNumeric(txtOutrosRendimentosNatal.Text) Then DTO_VencSFN.OutrosRendimentos_Natal = txtOutrosRendimentosNatal.Text


    ' From 2013 on, txtTaxaReducaoNatal feeds DiasTrabalho_Natal and txtSubBaseNatal2 feeds
    ' SubsidioBase_Natal. Before 2013 the older boxes are used instead.
    If anoVencimento >= 2013 Then
      If IsNumeric(txtVencBaseNatal2013.Text) Then DTO_VencSFN.ValorVencBase_Natal = txtVencBaseNatal2013.Text
      If IsNumeric(txtTaxaReducaoNatal.Text) Then DTO_VencSFN.DiasTrabalho_Natal = txtTaxaReducaoNatal.Text
      If IsNumeric(txtSubBaseNatal2.Text) Then DTO_VencSFN.SubsidioBase_Natal = txtSubBaseNatal2.Text
      If IsNumeric(txtTotal_N2013.Text) Then DTO_VencSFN.Total_N = txtTotal_N2013.Text
    Else
      If IsNumeric(txtVencBaseNatal.Text) Then DTO_VencSFN.ValorVencBase_Natal = txtVencBaseNatal.Text
      If IsNumeric(txtDiasTrabalho.Text) Then DTO_VencSFN.DiasTrabalho_Natal = txtDiasTrabalho.Text
      If IsNumeric(txtSubBaseNatal.Text) Then DTO_VencSFN.SubsidioBase_Natal = txtSubBaseNatal.Text
      If IsNumeric(txtTotal_N.Text) Then DTO_VencSFN.Total_N = txtTotal_N.Text
    End If

    If IsNumeric(txtNumDuodecimos_N.Text) Then DTO_VencSFN.Duodecimos_N = txtNumDuodecimos_N.Text
    If IsNumeric(txtNumDias_N.Text) Then DTO_VencSFN.Dias_N = txtNumDias_N.Text
    If IsNumeric(txtAlteracoesObrigatorias_N.Text) Then DTO_VencSFN.AlteracoesObrigatorias_N = txtAlteracoesObrigatorias_N.Text
    If IsNumeric(txtAlteracoesFacultativas_N.Text) Then DTO_VencSFN.AlteracoesFacultativas_N = txtAlteracoesFacultativas_N.Text
    If IsNumeric(txtAlteracoesObrigatorias_N_R.Text) Then DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores = txtAlteracoesObrigatorias_N_R.Text
    If IsNumeric(txtAlteracoesFacultativas_N_R.Text) Then DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores = txtAlteracoesFacultativas_N_R.Text
    If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then DTO_VencSFN.Duodecimos_RN = txtNumDuodecimos_CorrenteAno_N.Text
    If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then DTO_VencSFN.Dias_RN = txtNumDias_CorrenteAno_N.Text
    If IsNumeric(txtValorTotal_CorrenteAno_N.Text) Then DTO_VencSFN.Total_RN = txtValorTotal_CorrenteAno_N.Text
    If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then DTO_VencSFN.Duodecimos_RAntN = txtNumDuodecimos_AnosAnteriores_N.Text
    If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then DTO_VencSFN.Dias_RAntN = txtNumDias_AnosAnteriores_N.Text
    If IsNumeric(txtValorTotal_AnosAnteriores_N.Text) Then DTO_VencSFN.Total_RAntN = txtValorTotal_AnosAnteriores_N.Text
    ' The current-year Natal total is the main total plus the current-year value, rounded to two
    ' decimals. For example, 500.25 + 100.10 gives 600.35.
    vTotalNatalBase = UtilService.Arredonda(DTO_VencSFN.Total_N + DTO_VencSFN.Total_RN, 2)
    vNatalAnosAnterioresQuantidade = UtilService.Arredonda(DTO_VencSFN.Total_RAntN, 2)
    ' The flag is True only for a strictly positive rounded amount. Zero or a negative amount
    ' gives False, although the amount itself is still passed to the event.
    vNatalAnosAnterioresPago = (vNatalAnosAnterioresQuantidade > 0)


    ' Same derivation as Natal: for example, Total_F 300.00 + Total_RF 50.50 gives 350.50, and the
    ' flag depends on Total_RAntF alone.
    vTotalFeriasBase = UtilService.Arredonda(DTO_VencSFN.Total_F + DTO_VencSFN.Total_RF, 2)
    vTotalFeriasAnosAnteriores = UtilService.Arredonda(DTO_VencSFN.Total_RAntF, 2)
    vFeriasATermoPago = (vTotalFeriasAnosAnteriores > 0)


    ' Each of these four sums adds the _F and _N parts of the same kind of change before rounding.
    vObrigatriasNatal = UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatorias_F + DTO_VencSFN.AlteracoesObrigatorias_N, 2)
    vNatalFacultativas = UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativas_F + DTO_VencSFN.AlteracoesFacultativas_N, 2)
    vObrigatriasNatalAnosAnteriores = UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores + DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores, 2)
    vNatalAnosAnterioresFacultativas = UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores + DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores, 2)

    ' The form is closed and disposed before the events are raised, so handlers should use the
    ' event arguments, not this form's controls.
    Me.Close()
    Me.Dispose()

    RaiseEvent AlterouDadosNatal(vTotalNatalBase, vNatalAnosAnterioresPago, vNatalAnosAnterioresQuantidade)
    RaiseEvent AlterouDadosFerias(vTotalFeriasBase, vFeriasATermoPago, vTotalFeriasAnosAnteriores)
    ' Obligatory changes are passed unrounded and split into Ferias and Natal, while facultative
    ' changes are passed as one rounded sum.
    RaiseEvent AlteracoesObrigatoriasFacultativas(DTO_VencSFN.AlteracoesObrigatorias_F, DTO_VencSFN.AlteracoesObrigatorias_N, vNatalFacultativas)
    ' Prior-years obligatory and facultative changes are passed as the rounded sums of their
    ' Ferias and Natal parts.
    RaiseEvent AlteracoesObrigatoriasFacultativasR(vObrigatriasNatalAnosAnteriores, vNatalAnosAnterioresFacultativas)

  End Sub
End Class

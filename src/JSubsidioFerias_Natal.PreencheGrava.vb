' Lets a user check and adjust the holiday (férias) and Christmas (natal) subsidy figures held in
' DTO_VencSFN, which the rest of the class fills. PopulateForm must run first: it sets validators,
' copies the DTO into the text boxes and shows either the pre-2013 or the 2013-onward Christmas
' panel depending on anoVencimento. BloqueiaDados can then make the computed fields read-only and
' hide the save button. CmdGravar_Click copies the boxes back into the same DTO, closes the form
' and reports aggregated totals through four events. The owner listens to those events.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

Partial Public Class JSubsidioFerias_Natal
    Inherits FormBase

    ''' <summary>
    ''' FKPessoal is used only for the retirement check. Every displayed value comes from the shared
    ''' DTO_VencSFN, so the DTO must be assigned before this call or the boxes stay empty.
    ''' </summary>
    Public Sub PopulateForm(ByVal FKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' The result is kept in a field for other members of the class. This method does not read
        ' it again.
        _AguardaApos = sPessoal.checkPessoalAguardarAposentacao(FKPessoal)
        ' The field is True only when the school, identified by UserHelper.IDDaEscola, has no
        ' rubrics returned for applying the reduction rate. One or more returned rubrics makes it
        ' False.
        _NaoTemDescontosParaTaxa = (sRubr.GetListaRubricasAplicarTaxaReducao(UserHelper.IDDaEscola).Count = 0)
        ' The "June holidays already paid" box is shown only for November 2013 payroll. In every
        ' other period it keeps its designer visibility, but its value is still copied to and from
        ' the DTO.
        If anoVencimento = 2013 And mesVencimento = Meses.Novembro Then
            Me.lblFerias.Visible = True
            Me.txtFeriasPagasJunho.Visible = True
        End If

        ' Count fields, such as duodécimos and days, get the positive-integer validator. Money
        ' fields get the validator that also accepts negative decimals, so that corrections can
        ' reduce a total.
        txtOutrosRendimentosFerias.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_F.Validator = Pessoal.Utils.PositiveInteger
        txtVencBaseFerias.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDias_F2.Validator = Pessoal.Utils.PositiveInteger
        txtSubBaseFerias2.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtTotal_F2.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesObrigatorias_F.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesFacultativas_F.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesObrigatorias_F_R.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesFacultativas_F_R.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_CorrenteAno_F.Validator = Pessoal.Utils.PositiveInteger
        txtNumDias_CorrenteAno_F.Validator = Pessoal.Utils.PositiveInteger
        txtValorTotal_CorrenteAno_F.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_AnosAnteriores_F.Validator = Pessoal.Utils.PositiveInteger
        txtNumDias_AnosAnteriores_F.Validator = Pessoal.Utils.PositiveInteger
        txtValorTotal_AnosAnteriores_F.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtFeriasPagasJunho.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtOutrosRendimentosNatal.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_N.Validator = Pessoal.Utils.PositiveInteger
        txtDiasTrabalho.Validator = Pessoal.Utils.PositiveInteger
        txtVencBaseNatal.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtVencBaseNatal2013.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtTaxaReducaoNatal.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtTotal_N2013.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDias_N.Validator = Pessoal.Utils.PositiveInteger
        txtSubBaseNatal.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtSubBaseNatal2.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtTotal_N.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesObrigatorias_N.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesFacultativas_N.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesObrigatorias_N_R.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtAlteracoesFacultativas_N_R.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_CorrenteAno_N.Validator = Pessoal.Utils.PositiveInteger
        txtNumDias_CorrenteAno_N.Validator = Pessoal.Utils.PositiveInteger
        txtValorTotal_CorrenteAno_N.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2
        txtNumDuodecimos_AnosAnteriores_N.Validator = Pessoal.Utils.PositiveInteger
        txtNumDias_AnosAnteriores_N.Validator = Pessoal.Utils.PositiveInteger
        txtValorTotal_AnosAnteriores_N.Validator = Pessoal.Utils.PositiveAndNegativeDecimal_V2

        ' With no DTO, validators and panel visibility are still set but every box stays blank.
        ' Saving later does nothing, because CmdGravar_Click exits on the same null check.
        If (DTO_VencSFN IsNot Nothing) Then
            ' Money values pass through FormatarTexto2CasaDecimais so they show with two decimal
            ' places. Integer counts, like the next line, are assigned directly and rely on VB's
            ' implicit conversion to string.
            txtOutrosRendimentosFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Ferias)
            txtNumDuodecimos_F.Text = DTO_VencSFN.Duodecimos_F
            txtVencBaseFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Ferias)
            txtNumDias_F2.Text = DTO_VencSFN.Dias_F
            txtSubBaseFerias2.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Ferias)
            txtTotal_F2.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_F)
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
            ' This condition must match the panel choice below and the branch in CmdGravar_Click.
            ' Otherwise values would be loaded into hidden boxes or read back from the wrong ones.
            If anoVencimento >= 2013 Then
                txtVencBaseNatal2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
                ' From 2013 on, the box named for the reduction rate shows the DTO's
                ' DiasTrabalho_Natal value. On save it is read back into the same property.
                txtTaxaReducaoNatal.Text = DTO_VencSFN.DiasTrabalho_Natal
                txtSubBaseNatal2.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)
                txtTotal_N2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
            Else
                txtVencBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
                txtDiasTrabalho.Text = DTO_VencSFN.DiasTrabalho_Natal
                txtTotal_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
            End If
            txtNumDias_N.Text = DTO_VencSFN.Dias_N
            ' Runs in both branches, so the older SubsidioBase_Natal box is filled even when it
            ' sits in the hidden panel. From 2013 on, saving reads this value from
            ' txtSubBaseNatal2 instead.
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

        ' The two Christmas panels are mutually exclusive. For 2012 only flpNatalAntes2013 shows,
        ' and for 2013 or later only flpNatalDepois2013 does.
        If anoVencimento >= 2013 Then
            Me.flpNatalDepois2013.Visible = True
            Me.flpNatalAntes2013.Visible = False
        Else
            Me.flpNatalDepois2013.Visible = False
            Me.flpNatalAntes2013.Visible = True
        End If

        ' Called after the boxes are filled, so whatever it shows can reflect the loaded values.
        PreenchelbVencBaseFerias()

        ' Once the reduction rate has been applied, both "other income" boxes are locked. The
        ' loaded values can then only be saved unchanged.
        Me.txtOutrosRendimentosFerias.Enabled = Not AplicouTaxa
        Me.txtOutrosRendimentosNatal.Enabled = Not AplicouTaxa

        ' The wait cursor set at the top is restored only here, at the normal end of the method.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Makes the form view-only by disabling the derived count and total fields and hiding the save
    ''' button. The facultative-change boxes, both "other income" boxes, txtSubBaseFerias2,
    ''' txtDiasTrabalho and txtSubBaseNatal are not touched here. Because CmdGravar is hidden,
    ''' nothing typed in those boxes can reach the DTO through this form.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtAlteracoesObrigatorias_F.Enabled = False
        txtAlteracoesObrigatorias_F_R.Enabled = False
        txtNumDias_AnosAnteriores_F.Enabled = False
        txtNumDias_CorrenteAno_F.Enabled = False
        txtNumDias_F2.Enabled = False
        txtNumDuodecimos_AnosAnteriores_F.Enabled = False
        txtNumDuodecimos_CorrenteAno_F.Enabled = False
        txtNumDuodecimos_F.Enabled = False
        txtVencBaseFerias.Enabled = False
        txtTotal_F2.Enabled = False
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
        CmdGravar.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the boxes back into DTO_VencSFN, which is the same object PopulateForm read, so the
    ''' caller sees the edits without a copy. It then derives combined totals, closes and disposes
    ''' the form, and raises four events in a fixed order.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim tmpTotal_N As Double = 0
        Dim tmpTemAnosAnteriores_N As Boolean
        Dim tmpTotal_N_RAntN As Double = 0
        Dim tmpTotal_F As Double = 0
        Dim tmpTemAnosAnteriores_F As Boolean
        Dim tmpTotal_F_RAntF As Double = 0
        Dim tmpAlteracoesObrigatorias As Double = 0
        Dim tmpAlteracoesFacultativas As Double = 0
        Dim tmpAlteracoesObrigatoriasAnosAnteriores As Double = 0
        Dim tmpAlteracoesFacultativasAnosAnteriores As Double = 0

        ' Nothing is saved and no event is raised when there is no DTO. The form also stays open.
        If DTO_VencSFN Is Nothing Then Exit Sub

        ' Every field uses the same guard: a blank or non-numeric box leaves the DTO property at
        ' its previous value instead of zeroing it. Parsing follows the current culture's decimal
        ' separator.
        If IsNumeric(txtOutrosRendimentosFerias.Text) Then
            DTO_VencSFN.OutrosRendimentos_Ferias = CDbl(txtOutrosRendimentosFerias.Text)
        End If

        If IsNumeric(txtNumDuodecimos_F.Text) Then
            ' CInt rounds to the nearest even integer rather than truncating, so a typed "2.5" is
            ' stored as 2 and "3.5" as 4.
            DTO_VencSFN.Duodecimos_F = CInt(txtNumDuodecimos_F.Text)
        End If

        If IsNumeric(txtVencBaseFerias.Text) Then
            DTO_VencSFN.ValorVencBase_Ferias = CDbl(txtVencBaseFerias.Text)
        End If

        If IsNumeric(txtNumDias_F2.Text) Then
            DTO_VencSFN.Dias_F = CInt(txtNumDias_F2.Text)
        End If

        If IsNumeric(txtSubBaseFerias2.Text) Then
            DTO_VencSFN.SubsidioBase_Ferias = CDbl(txtSubBaseFerias2.Text)
        End If

        If IsNumeric(txtTotal_F2.Text) Then
            DTO_VencSFN.Total_F = CDbl(txtTotal_F2.Text)
        End If

        If IsNumeric(txtAlteracoesObrigatorias_F.Text) Then
            DTO_VencSFN.AlteracoesObrigatorias_F = CDbl(txtAlteracoesObrigatorias_F.Text)
        End If

        If IsNumeric(txtAlteracoesFacultativas_F.Text) Then
            DTO_VencSFN.AlteracoesFacultativas_F = CDbl(txtAlteracoesFacultativas_F.Text)
        End If

        If IsNumeric(txtAlteracoesObrigatorias_F_R.Text) Then
            DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores = CDbl(txtAlteracoesObrigatorias_F_R.Text)
        End If

        If IsNumeric(txtAlteracoesFacultativas_F_R.Text) Then
            DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores = CDbl(txtAlteracoesFacultativas_F_R.Text)
        End If

        If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then
            DTO_VencSFN.Duodecimos_RF = CInt(txtNumDuodecimos_CorrenteAno_F.Text)
        End If

        If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then
            DTO_VencSFN.Dias_RF = CInt(txtNumDias_CorrenteAno_F.Text)
        End If

        If IsNumeric(txtValorTotal_CorrenteAno_F.Text) Then
            DTO_VencSFN.Total_RF = CDbl(txtValorTotal_CorrenteAno_F.Text)
        End If

        If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then
            DTO_VencSFN.Duodecimos_RAntF = CInt(txtNumDuodecimos_AnosAnteriores_F.Text)
        End If

        If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then
            DTO_VencSFN.Dias_RAntF = CInt(txtNumDias_AnosAnteriores_F.Text)
        End If

        If IsNumeric(txtValorTotal_AnosAnteriores_F.Text) Then
            DTO_VencSFN.Total_RAntF = CDbl(txtValorTotal_AnosAnteriores_F.Text)
        End If

        If IsNumeric(txtFeriasPagasJunho.Text) Then
            DTO_VencSFN._FeriasJAPagas = CDbl(txtFeriasPagasJunho.Text)
        End If

        If IsNumeric(txtOutrosRendimentosNatal.Text) Then
            DTO_VencSFN.OutrosRendimentos_Natal = CDbl(txtOutrosRendimentosNatal.Text)
        End If

        ' Mirrors the year split in PopulateForm, reading the Christmas base, days, subsidy base
        ' and total from whichever panel was visible.
        If anoVencimento >= 2013 Then
            If IsNumeric(txtVencBaseNatal2013.Text) Then
                DTO_VencSFN.ValorVencBase_Natal = CDbl(txtVencBaseNatal2013.Text)
            End If

            If IsNumeric(txtTaxaReducaoNatal.Text) Then
                ' CDbl is used here, although the other day counts go through CInt. A fractional
                ' entry such as 10.5 therefore reaches DiasTrabalho_Natal unrounded, subject to
                ' that property's own type.
                DTO_VencSFN.DiasTrabalho_Natal = CDbl(txtTaxaReducaoNatal.Text)
            End If

            If IsNumeric(txtSubBaseNatal2.Text) Then
                DTO_VencSFN.SubsidioBase_Natal = CDbl(txtSubBaseNatal2.Text)
            End If

            If IsNumeric(txtTotal_N2013.Text) Then
                DTO_VencSFN.Total_N = CDbl(txtTotal_N2013.Text)
            End If
        Else
            If IsNumeric(txtVencBaseNatal.Text) Then
                DTO_VencSFN.ValorVencBase_Natal = CDbl(txtVencBaseNatal.Text)
            End If

            If IsNumeric(txtDiasTrabalho.Text) Then
                DTO_VencSFN.DiasTrabalho_Natal = CDbl(txtDiasTrabalho.Text)
            End If

            If IsNumeric(txtSubBaseNatal.Text) Then
                DTO_VencSFN.SubsidioBase_Natal = CDbl(txtSubBaseNatal.Text)
            End If

            If IsNumeric(txtTotal_N.Text) Then
                DTO_VencSFN.Total_N = CDbl(txtTotal_N.Text)
            End If
        End If

        ' These Christmas fields sit outside both year panels, so they are read the same way for
        ' every year.
        If IsNumeric(txtNumDuodecimos_N.Text) Then
            DTO_VencSFN.Duodecimos_N = CInt(txtNumDuodecimos_N.Text)
        End If

        If IsNumeric(txtNumDias_N.Text) Then
            DTO_VencSFN.Dias_N = CInt(txtNumDias_N.Text)
        End If

        If IsNumeric(txtAlteracoesObrigatorias_N.Text) Then
            DTO_VencSFN.AlteracoesObrigatorias_N = CDbl(txtAlteracoesObrigatorias_N.Text)
        End If

        If IsNumeric(txtAlteracoesFacultativas_N.Text) Then
            DTO_VencSFN.AlteracoesFacultativas_N = CDbl(txtAlteracoesFacultativas_N.Text)
        End If

        If IsNumeric(txtAlteracoesObrigatorias_N_R.Text) Then
            DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores = CDbl(txtAlteracoesObrigatorias_N_R.Text)
        End If

        If IsNumeric(txtAlteracoesFacultativas_N_R.Text) Then
            DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores = CDbl(txtAlteracoesFacultativas_N_R.Text)
        End If

        If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then
            DTO_VencSFN.Duodecimos_RN = CInt(txtNumDuodecimos_CorrenteAno_N.Text)
        End If

        If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then
            DTO_VencSFN.Dias_RN = CInt(txtNumDias_CorrenteAno_N.Text)
        End If

        If IsNumeric(txtValorTotal_CorrenteAno_N.Text) Then
            DTO_VencSFN.Total_RN = CDbl(txtValorTotal_CorrenteAno_N.Text)
        End If

        If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then
            DTO_VencSFN.Duodecimos_RAntN = CInt(txtNumDuodecimos_AnosAnteriores_N.Text)
        End If

        If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then
            DTO_VencSFN.Dias_RAntN = CInt(txtNumDias_AnosAnteriores_N.Text)
        End If

        If IsNumeric(txtValorTotal_AnosAnteriores_N.Text) Then
            DTO_VencSFN.Total_RAntN = CDbl(txtValorTotal_AnosAnteriores_N.Text)
        End If

        ' Combines the base and current-year Christmas totals before rounding to two decimals. For
        ' example, Total_N 500 and Total_RN 120.5 give 620.5.
        tmpTotal_N = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_N + DTO_VencSFN.Total_RN, 2)
        tmpTotal_N_RAntN = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntN, 2)
        ' The "has previous years" flag is strictly greater than zero after rounding. A
        ' previous-years amount of −10 is still passed on, but with the flag False.
        tmpTemAnosAnteriores_N = (tmpTotal_N_RAntN > 0)

        ' Same pattern for holidays: Total_F plus Total_RF, with Total_RAntF kept separate and
        ' flagged only when it is positive.
        tmpTotal_F = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_F + DTO_VencSFN.Total_RF, 2)
        tmpTotal_F_RAntF = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntF, 2)
        tmpTemAnosAnteriores_F = (tmpTotal_F_RAntF > 0)

        ' The holiday and Christmas changes are merged here, so the owner receives a single
        ' mandatory figure and a single optional figure rather than one pair per subsidy.
        tmpAlteracoesObrigatorias = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatorias_F + DTO_VencSFN.AlteracoesObrigatorias_N, 2)
        tmpAlteracoesFacultativas = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativas_F + DTO_VencSFN.AlteracoesFacultativas_N, 2)

        ' Previous-year changes are summed across both subsidies in the same way and kept apart
        ' from the current-year sums above.
        tmpAlteracoesObrigatoriasAnosAnteriores = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores + DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores, 2)
        tmpAlteracoesFacultativasAnosAnteriores = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores + DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores, 2)

        ' All totals are already held in locals, so closing and disposing the form before raising
        ' the events does not affect the values sent to the handlers.
        Me.Close()
        Me.Dispose()

        ' Handlers run in this order: Christmas, holidays, current-year changes, previous-year
        ' changes. A handler that depends on another's update must take this sequence into
        ' account.
        RaiseEvent AlterouDadosNatal(tmpTotal_N, tmpTemAnosAnteriores_N, tmpTotal_N_RAntN)
        RaiseEvent AlterouDadosFerias(tmpTotal_F, tmpTemAnosAnteriores_F, tmpTotal_F_RAntF)
        RaiseEvent AlteracoesObrigatoriasFacultativas(tmpAlteracoesObrigatorias, tmpAlteracoesFacultativas)
        RaiseEvent AlteracoesObrigatoriasFacultativasR(tmpAlteracoesObrigatoriasAnosAnteriores, tmpAlteracoesFacultativasAnosAnteriores)
    End Sub

End Class

' Loads a staff member's holiday and Christmas allowance figures from DTO_VencSFN into the form,
' lets the user edit them, and writes them back. PopulateForm sets flags and validators, copies
' DTO values into the text boxes, and shows one of two Christmas panels based on anoVencimento.
' BloqueiaDados locks the fields and hides the save button. CmdGravar_Click copies the numeric
' text back into the same DTO, rounds the totals, closes the form and reports the results through
' four events. DTO_VencSFN, anoVencimento and mesVencimento are shared by every method, so they
' must be set before PopulateForm runs.
Imports InovarServices.GLOBAL_

Partial Public Class JSubsidioFerias_Natal_AposSet2015
    Inherits InovarMais.Core.Web.FormBase


    ''' <summary>
    ''' FKPessoal is used only for the awaiting-retirement lookup. If DTO_VencSFN is Nothing,
    ''' validators, panel visibility and field locking are still applied, but no text box is filled.
    ''' </summary>
    Public Sub PopulateForm(FKPessoal As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' _AguardaApos holds the lookup result. It is not read anywhere in this file.
        Me._AguardaApos = sPessoal.checkPessoalAguardarAposentacao(FKPessoal)
        ' True when the school, identified by UserHelper.IDDaEscola, has no rubrics in the
        ' reduction-rate list, meaning the list count is zero.
        Me._NaoTemDescontosParaTaxa = (sRubr.GetListaRubricasAplicarTaxaReducao(UserHelper.IDDaEscola).Count = 0)

        ' The June-paid holiday label and box are made visible only for November 2013. In every
        ' other period they keep the visibility set elsewhere, yet their value is still loaded and
        ' saved.
        If Me.anoVencimento = 2013 And Me.mesVencimento = 11 Then
            lblFerias.Visible = True
            txtFeriasPagasJunho.Visible = True
        End If

        ' Money amounts get a validator that accepts signed decimals. Day and twelfth counts get a
        ' positive-integer validator.
        Me.txtOutrosRendimentosFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_F.Validator = Utils.PositiveInteger()
        Me.txtVencBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDias_F.Validator = Utils.PositiveInteger()
        Me.txtSubBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotal_F.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesObrigatorias_F.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesFacultativas_F.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesObrigatorias_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesFacultativas_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_CorrenteAno_F.Validator = Utils.PositiveInteger()
        Me.txtNumDias_CorrenteAno_F.Validator = Utils.PositiveInteger()
        Me.txtValorTotal_CorrenteAno_F.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_AnosAnteriores_F.Validator = Utils.PositiveInteger()
        Me.txtNumDias_AnosAnteriores_F.Validator = Utils.PositiveInteger()
        Me.txtValorTotal_AnosAnteriores_F.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtFeriasPagasJunho.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtOutrosRendimentosNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_N.Validator = Utils.PositiveInteger()
        Me.txtDiasTrabalho.Validator = Utils.PositiveInteger()
        Me.txtVencBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtVencBaseNatal2013.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTaxaReducaoNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotal_N2013.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDias_N.Validator = Utils.PositiveInteger()
        Me.txtSubBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtSubBaseNatal2.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotal_N.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesObrigatorias_N.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesFacultativas_N.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesObrigatorias_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesFacultativas_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_CorrenteAno_N.Validator = Utils.PositiveInteger()
        Me.txtNumDias_CorrenteAno_N.Validator = Utils.PositiveInteger()
        Me.txtValorTotal_CorrenteAno_N.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_AnosAnteriores_N.Validator = Utils.PositiveInteger()
        Me.txtNumDias_AnosAnteriores_N.Validator = Utils.PositiveInteger()
        Me.txtValorTotal_AnosAnteriores_N.Validator = Utils.PositiveAndNegativeDecimal_V2()

        If Not DTO_VencSFN Is Nothing Then
            ' Amounts are formatted to two decimals. Integer counts such as Duodecimos_F are
            ' assigned straight to Text by implicit conversion.
            txtOutrosRendimentosFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Ferias)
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

            ' Filled whether or not the box is visible, so the save handler can read it back
            ' unchanged.
            txtFeriasPagasJunho.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN._FeriasJAPagas)

            txtOutrosRendimentosNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Natal)
            txtNumDuodecimos_N.Text = DTO_VencSFN.Duodecimos_N
            ' From 2013 on, the Christmas base, DiasTrabalho_Natal, base subsidy and total go to
            ' the "2013" boxes, with DiasTrabalho_Natal shown in txtTaxaReducaoNatal. Earlier
            ' years use the older boxes. CmdGravar_Click reads from the same boxes under the same
            ' year test, so the two branches must change together.
            If Me.anoVencimento >= 2013 Then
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
            ' Filled in both year branches. From 2013 on, SubsidioBase_Natal therefore also shows
            ' in txtSubBaseNatal2, while the save handler for those years reads only
            ' txtSubBaseNatal2.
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
        
        ' Same year boundary as the load and save branches, so the visible panel is the one whose
        ' boxes get saved.
        If Me.anoVencimento >= 2013 Then
            flpNatalDepois2013.Visible = True
            flpNatalAntes2013.Visible = False
        Else
            flpNatalDepois2013.Visible = False
            flpNatalAntes2013.Visible = True
        End If

        ' When AplicouTaxa is True, both "other income" fields are locked in this form.
        Me.txtOutrosRendimentosFerias.Enabled = Not AplicouTaxa
        Me.txtOutrosRendimentosNatal.Enabled = Not AplicouTaxa

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables the computed day, twelfth and total fields for both allowances and hides CmdGravar.
    ''' Fields not listed here, such as the optional changes and the other-income boxes, stay
    ''' editable. Without the button, however, CmdGravar_Click cannot be reached from this form to
    ''' save them.
    ''' </summary>
    Public Sub BloqueiaDados()
        Me.txtAlteracoesObrigatorias_F.Enabled = False
        Me.txtAlteracoesObrigatorias_F_R.Enabled = False
        Me.txtNumDias_AnosAnteriores_F.Enabled = False
        Me.txtNumDias_CorrenteAno_F.Enabled = False
        Me.txtNumDias_F.Enabled = False
        Me.txtNumDuodecimos_AnosAnteriores_F.Enabled = False
        Me.txtNumDuodecimos_CorrenteAno_F.Enabled = False
        Me.txtNumDuodecimos_F.Enabled = False
        Me.txtVencBaseFerias.Enabled = False
        Me.txtTotal_F.Enabled = False
        Me.txtValorTotal_AnosAnteriores_F.Enabled = False
        Me.txtValorTotal_CorrenteAno_F.Enabled = False


        Me.txtAlteracoesObrigatorias_N.Enabled = False
        Me.txtAlteracoesObrigatorias_N_R.Enabled = False
        Me.txtNumDias_AnosAnteriores_N.Enabled = False
        Me.txtNumDias_CorrenteAno_N.Enabled = False
        Me.txtNumDias_N.Enabled = False
        Me.txtNumDuodecimos_AnosAnteriores_N.Enabled = False
        Me.txtNumDuodecimos_CorrenteAno_N.Enabled = False
        Me.txtNumDuodecimos_N.Enabled = False
        Me.txtVencBaseNatal.Enabled = False
        Me.txtSubBaseNatal2.Enabled = False
        Me.txtTotal_N2013.Enabled = False
        Me.txtTaxaReducaoNatal.Enabled = False
        Me.txtTotal_N.Enabled = False
        Me.txtValorTotal_AnosAnteriores_N.Enabled = False
        Me.txtValorTotal_CorrenteAno_N.Enabled = False

        Me.CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' temNatalPagarRetro has no initializer, so it starts as False by the language default.
        Dim totalNatal As Double = 0.0
        Dim temNatalPagarRetro As Boolean
        Dim totalNatalRetro As Double = 0.0
        Dim totalFerias As Double = 0.0
        Dim temFeriasPagarRetro As Boolean = False
        Dim totalFeriasRetro As Double = 0.0

        Dim altObrigatorias As Double = 0.0
        Dim altFacultativas As Double = 0.0
        Dim altObrigatorias_AAnterior As Double = 0.0
        Dim altFacultativas_AAnterior As Double = 0.0

        ' Without a DTO the handler does nothing: the form stays open and no event is raised.
        If DTO_VencSFN Is Nothing Then Exit Sub

        ' Each field is copied only when its text is numeric. Empty or non-numeric text keeps the
        ' DTO's previous value instead of setting it to zero.
        If IsNumeric(txtOutrosRendimentosFerias.Text) Then
            DTO_VencSFN.OutrosRendimentos_Ferias = CDbl(txtOutrosRendimentosFerias.Text)
        End If

        If IsNumeric(txtNumDuodecimos_F.Text) Then
            ' CInt rounds half to even, so "2.5" becomes 2 and "3.5" becomes 4 if such text
            ' reaches here.
            DTO_VencSFN.Duodecimos_F = CInt(txtNumDuodecimos_F.Text)
        End If
        If IsNumeric(txtVencBaseFerias.Text) Then
            DTO_VencSFN.ValorVencBase_Ferias = CDbl(txtVencBaseFerias.Text)
        End If
        If IsNumeric(txtNumDias_F.Text) Then
            DTO_VencSFN.Dias_F = CInt(txtNumDias_F.Text)
        End If
        If IsNumeric(txtSubBaseFerias.Text) Then
            DTO_VencSFN.SubsidioBase_Ferias = CDbl(txtSubBaseFerias.Text)
        End If
        If IsNumeric(txtTotal_F.Text) Then
            DTO_VencSFN.Total_F = CDbl(txtTotal_F.Text)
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

        If IsNumeric(txtFeriasPagasJunho.Text) Then DTO_VencSFN._FeriasJAPagas = CDbl(txtFeriasPagasJunho.Text)


        If IsNumeric(txtOutrosRendimentosNatal.Text) Then
            DTO_VencSFN.OutrosRendimentos_Natal = CDbl(txtOutrosRendimentosNatal.Text)
        End If
        ' This must match the year test in PopulateForm. Otherwise values would be read from boxes
        ' that were never filled for this period.
        If anoVencimento >= 2013 Then
            If IsNumeric(txtVencBaseNatal2013.Text) Then
                DTO_VencSFN.ValorVencBase_Natal = CDbl(txtVencBaseNatal2013.Text)
            End If
            If IsNumeric(txtTaxaReducaoNatal.Text) Then
                ' DiasTrabalho_Natal takes its value from txtTaxaReducaoNatal from 2013 on,
                ' mirroring how PopulateForm filled it.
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

        ' Current Christmas total is the main total plus the current-year remainder, rounded with
        ' 2 as the decimal count. For example, Total_N 500.00 and Total_RN 120.50 give 620.50.
        totalNatal = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_N + DTO_VencSFN.Total_RN, 2)
        totalNatalRetro = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntN, 2)
        ' The prior-years flag is True only for a strictly positive amount. A zero or negative
        ' total reports False, but the amount is still passed on.
        temNatalPagarRetro = (totalNatalRetro > 0)

        totalFerias = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_F + DTO_VencSFN.Total_RF, 2)
        totalFeriasRetro = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntF, 2)
        temFeriasPagarRetro = (totalFeriasRetro > 0)

        ' Mandatory and optional changes are summed across holiday and Christmas, with
        ' current-year amounts kept apart from prior-year amounts.
        altObrigatorias = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatorias_F + DTO_VencSFN.AlteracoesObrigatorias_N, 2)
        altFacultativas = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativas_F + DTO_VencSFN.AlteracoesFacultativas_N, 2)
        altObrigatorias_AAnterior = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores + DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores, 2)
        altFacultativas_AAnterior = InovarServices.GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores + DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores, 2)

        ' The form is closed and disposed before the events fire. Handlers should therefore use
        ' the values passed to them rather than this form's controls.
        Me.Close()
        Me.Dispose()

        ' Events fire in this order: Christmas, holiday, current-year changes, prior-year changes.
        RaiseEvent AlterouDadosNatal(totalNatal, temNatalPagarRetro, totalNatalRetro)
        RaiseEvent AlterouDadosFerias(totalFerias, temFeriasPagarRetro, totalFeriasRetro)
        RaiseEvent AlteracoesObrigatoriasFacultativas(altObrigatorias, altFacultativas)
        RaiseEvent AlteracoesObrigatoriasFacultativasR(altObrigatorias_AAnterior, altFacultativas_AAnterior)
    End Sub

    ''' <summary>
    ''' Computes a holiday total (Ferias True) or a Christmas total (Ferias False) from the day
    ''' count and base subsidy. The result is written straight into txtTotal_F or txtTotal_N.
    ''' </summary>
    Private Sub CalculaValorTotalComDesconto(Ferias As Boolean)
        Dim numDias As Double = 0.0
        Dim valorBase As Double = 0.0
        Dim valorTotal As Double = 0.0

        If Ferias Then
            ' Non-numeric day or base text leaves the value at 0, which makes the total 0.
            If IsNumeric(txtNumDias_F.Text) Then numDias = CDbl(txtNumDias_F.Text)
            If IsNumeric(txtSubBaseFerias.Text) Then valorBase = CDbl(txtSubBaseFerias.Text)

            ' vDiario is the base divided by 30, rounded. diasFerias scales the day count to 25
            ' per 365 and rounds up, capped at 22. For example, 100 days gives ceil(6.849) = 7,
            ' and 365 days gives 25, which is capped to 22.
            Dim vDiario As Double = InovarServices.GLOBAL_.UtilService.Arredonda(valorBase / 30, 2)
            Dim diasFerias As Integer = CInt(Math.Ceiling(numDias * 25 / 365))

            If diasFerias > 22 Then diasFerias = 22

            ' Years before 2014 and from 2015 on use the proportional formula base / 365 × days.
            ' In 2014, January to August also use it. With base 1200 and 100 days this gives
            ' 328.767, rounded to 328.77.
            Select Case Me.anoVencimento
                Case Is < 2014
                    valorTotal = InovarServices.GLOBAL_.UtilService.Arredonda(valorBase / 365 * numDias, 2)

                Case 2014
                    Select Case Me.mesVencimento
                        Case 1, 2, 3, 4, 5, 6, 7, 8 'JAN..AGO
                            valorTotal = InovarServices.GLOBAL_.UtilService.Arredonda(valorBase / 365 * numDias, 2)

                        Case Else 'SET..DEZ
                            ' Used only for September to December 2014. With base 1200 and 100
                            ' days: vDiario 40.00, diasFerias 7, total 40 × 1.365 × 7 = 382.20.
                            valorTotal = InovarServices.GLOBAL_.UtilService.Arredonda(vDiario * 1.365 * diasFerias, 2)
                    End Select

                Case Is >= 2015
                    valorTotal = InovarServices.GLOBAL_.UtilService.Arredonda(valorBase / 365 * numDias, 2)

            End Select
        Else
            ' The Christmas total is proportional for every year. It reads txtSubBaseNatal and
            ' writes txtTotal_N, the pre-2013 panel's total box.
            If IsNumeric(txtNumDias_N.Text) Then numDias = CDbl(txtNumDias_N.Text)
            If IsNumeric(txtSubBaseNatal.Text) Then valorBase = CDbl(txtSubBaseNatal.Text)

            valorTotal = InovarServices.GLOBAL_.UtilService.Arredonda(valorBase / 365 * numDias, 2)

        End If

        If Ferias Then
            ' The Double goes to Text by implicit conversion, not through
            ' FormatarTexto2CasaDecimais, so 328.8 shows as "328.8" rather than with two decimals.
            txtTotal_F.Text = valorTotal
        Else
            txtTotal_N.Text = valorTotal
        End If
    End Sub

End Class

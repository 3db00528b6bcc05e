' Shows a vacation (Ferias) and Christmas (Natal) subsidy record from DTO_VencSFN in text boxes,
' lets the user edit it and saves it. PopulateForm must run first: it sets validators and fills
' the boxes from the DTO. BloqueiaDados can then lock most computed boxes and hide the save
' button. CmdGravar_Click copies numeric text back into the same DTO, derives rounded totals,
' closes the form and raises events carrying the results. The fields anoVencimento, mesVencimento
' and AplicouTaxa decide which panels and boxes are shown or enabled, which formulas apply and
' which events are raised. The two Calcula helpers recompute the base and total boxes from other
' boxes.
Imports InovarServices.GLOBAL_
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports InovarServices.DTOs
Imports InovarMais.Utilizadores

Partial Public Class JSubsidioFerias_Natal_Apos2018
    Inherits FormBase

#Region "Dados"

#Region "Ferias"
    ''' <summary>
    ''' Always sets validators and the enabled state of the OutrosRendimentos boxes. It copies
    ''' values into the boxes only when DTO_VencSFN is already assigned. FKPessoal is used only for
    ''' the service check below.
    ''' </summary>
    Public Sub PopulateForm(ByVal FKPessoal As Integer)

        Me.Cursor = Cursors.WaitCursor

        ' The result is cached in a form field. Nothing else in this method reads it.
        _AguardaApos = sPessoal.checkPessoalAguardarAposentacao(FKPessoal)
        ' True when the school's list of reduction-rate rubrics is empty. For example, a count of
        ' 0 sets it to True.
        _NaoTemDescontosParaTaxa = sRubr.GetListaRubricasAplicarTaxaReducao(UserHelper.IDDaEscola).Count = 0

        ' On the Ferias side, money boxes accept signed decimals and count boxes (duodecimos,
        ' dias) accept only positive integers.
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

        ' The Natal side uses the same split: signed decimals for amounts, positive integers for
        ' counts.
        Me.txtFeriasPagasJunho.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtOutrosRendimentosNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDuodecimos_N.Validator = Utils.PositiveInteger()
        Me.txtDiasTrabalho.Validator = Utils.PositiveInteger()
        Me.txtVencBaseNatal2013.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTaxaReducaoNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotal_N2013.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumDias_N.Validator = Utils.PositiveInteger()
        Me.txtSubBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2()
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


        ' When the DTO is Nothing, the boxes keep whatever text they already had.
        If DTO_VencSFN IsNot Nothing Then

            ' Money values go through the two-decimal formatter. Integer counts are assigned
            ' directly and rely on implicit conversion to text.
            Me.txtOutrosRendimentosFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Ferias)
            Me.txtNumDuodecimos_F.Text = DTO_VencSFN.Duodecimos_F
            Me.txtVencBaseFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Ferias)
            Me.txtNumDias_F.Text = DTO_VencSFN.Dias_F
            Me.txtSubBaseFerias.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Ferias)

            Me.txtTotal_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_F)
            Me.txtAlteracoesObrigatorias_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatorias_F)
            Me.txtAlteracoesFacultativas_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativas_F)
            ' The _R boxes hold the AnosAnteriores alterations. The CorrenteAno and AnosAnteriores
            ' boxes map to the RF and RAntF fields.
            Me.txtAlteracoesObrigatorias_F_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores)
            Me.txtAlteracoesFacultativas_F_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores)
            Me.txtNumDuodecimos_CorrenteAno_F.Text = DTO_VencSFN.Duodecimos_RF
            Me.txtNumDias_CorrenteAno_F.Text = DTO_VencSFN.Dias_RF
            Me.txtValorTotal_CorrenteAno_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RF)
            Me.txtNumDuodecimos_AnosAnteriores_F.Text = DTO_VencSFN.Duodecimos_RAntF
            Me.txtNumDias_AnosAnteriores_F.Text = DTO_VencSFN.Dias_RAntF
            Me.txtValorTotal_AnosAnteriores_F.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RAntF)

#End Region
#Region "Natal"
            ' The paid-in-June box round-trips through _FeriasJAPagas; CmdGravar_Click writes it
            ' back to the same field.
            Me.txtFeriasPagasJunho.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN._FeriasJAPagas)
            Me.txtOutrosRendimentosNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Natal)
            Me.txtNumDuodecimos_N.Text = DTO_VencSFN.Duodecimos_N
            Me.txtVencBaseNatal2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
            ' txtTaxaReducaoNatal shows DiasTrabalho_Natal without formatting. The save path
            ' writes it back to that same field, so the pair stays consistent.
            Me.txtTaxaReducaoNatal.Text = DTO_VencSFN.DiasTrabalho_Natal
            Me.txtSubBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)

            Me.txtTotal_N2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
            Me.txtNumDias_N.Text = DTO_VencSFN.Dias_N
            Me.txtSubBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)
            Me.txtAlteracoesObrigatorias_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatorias_N)
            Me.txtAlteracoesFacultativas_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativas_N)
            Me.txtAlteracoesObrigatorias_N_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores)
            Me.txtAlteracoesFacultativas_N_R.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores)
            Me.txtNumDuodecimos_CorrenteAno_N.Text = DTO_VencSFN.Duodecimos_RN
            Me.txtNumDias_CorrenteAno_N.Text = DTO_VencSFN.Dias_RN
            Me.txtValorTotal_CorrenteAno_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RN)
            Me.txtNumDuodecimos_AnosAnteriores_N.Text = DTO_VencSFN.Duodecimos_RAntN
            Me.txtNumDias_AnosAnteriores_N.Text = DTO_VencSFN.Dias_RAntN
            Me.txtValorTotal_AnosAnteriores_N.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_RAntN)

            ' From 2019 on, a facultative panel is hidden when both its current and AnosAnteriores
            ' amounts are zero. For example, 0 and 0 hides flwAltFacultFerias, but 0 and 12.50
            ' keeps it visible. Nothing here makes a panel visible again.
            If anoVencimento >= 2019 Then
                If DTO_VencSFN.AlteracoesFacultativas_F = 0 AndAlso DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores = 0 Then
                    Me.flwAltFacultFerias.Visible = False
                End If
                If DTO_VencSFN.AlteracoesFacultativas_N = 0 AndAlso DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores = 0 Then
                    Me.flwAltFacultNatal.Visible = False
                End If
            End If

        End If

#End Region
#Region "OutrosRend"
        ' Runs even without a DTO. When AplicouTaxa is True, both outros rendimentos boxes become
        ' non-editable.
        txtOutrosRendimentosFerias.Enabled = Not AplicouTaxa
        txtOutrosRendimentosNatal.Enabled = Not AplicouTaxa
#End Region

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Turns the form into a read-only view. It disables the obrigatorias, dias, duodecimos and
    ''' total boxes on both sides and hides CmdGravar, so nothing can be saved through it. It leaves
    ''' enabled the OutrosRendimentos boxes, the facultativas boxes, txtFeriasPagasJunho,
    ''' txtSubBaseFerias and txtVencBaseNatal2013. On the Ferias side it locks the vencimento base
    ''' and leaves the subsidy base editable; on the Natal side it is the reverse.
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

        Me.txtSubBaseNatal.Enabled = False
        Me.txtTotal_N2013.Enabled = False


        Me.txtTaxaReducaoNatal.Enabled = False
        Me.txtValorTotal_AnosAnteriores_N.Enabled = False
        Me.txtValorTotal_CorrenteAno_N.Enabled = False
        Me.CmdGravar.Visible = False

    End Sub


    ''' <summary>
    ''' Writes the edited boxes back into DTO_VencSFN, computes the rounded totals and raises the
    ''' result events after closing the form.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        Dim ValorValidado_Natal As Double = 0
        Dim AlterouNatal As Boolean
        Dim ValorValidado_RNatal As Double = 0
        Dim ValorValidado_Ferias As Double = 0
        Dim AlterouFerias As Boolean = False
        Dim ValorValidado_RFerias As Double = 0
        Dim ValorAlterado As Double = 0
        Dim ValorAlterado_Facultativas As Double = 0
        Dim ValorAlterado_RNatal As Double = 0
        Dim ValorAlterado_RFacultativas As Double = 0

        ' Without a DTO nothing is saved, and the form stays open.
        If DTO_VencSFN Is Nothing Then Exit Sub

        ' Each field is overwritten only when its box passes IsNumeric. Empty or non-numeric text
        ' leaves the DTO's earlier value in place. The text-to-number conversion is implicit.
        If IsNumeric(txtOutrosRendimentosFerias.Text) Then DTO_VencSFN.OutrosRendimentos_Ferias = txtOutrosRendimentosFerias.Text
        If IsNumeric(txtNumDuodecimos_F.Text) Then DTO_VencSFN.Duodecimos_F = txtNumDuodecimos_F.Text
        If IsNumeric(txtVencBaseFerias.Text) Then DTO_VencSFN.ValorVencBase_Ferias = txtVencBaseFerias.Text
        If IsNumeric(txtNumDias_F.Text) Then DTO_VencSFN.Dias_F = txtNumDias_F.Text
        If IsNumeric(txtSubBaseFerias.Text) Then DTO_VencSFN.SubsidioBase_Ferias = txtSubBaseFerias.Text
        If IsNumeric(txtTotal_F.Text) Then DTO_VencSFN.Total_F = txtTotal_F.Text
        If IsNumeric(Me.txtAlteracoesObrigatorias_F.Text) Then DTO_VencSFN.AlteracoesObrigatorias_F = txtAlteracoesObrigatorias_F.Text
        If IsNumeric(Me.txtAlteracoesFacultativas_F.Text) Then DTO_VencSFN.AlteracoesFacultativas_F = txtAlteracoesFacultativas_F.Text
        If IsNumeric(Me.txtAlteracoesObrigatorias_F_R.Text) Then DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores = txtAlteracoesObrigatorias_F_R.Text
        If IsNumeric(Me.txtAlteracoesFacultativas_F_R.Text) Then DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores = txtAlteracoesFacultativas_F_R.Text
        If IsNumeric(Me.txtNumDuodecimos_CorrenteAno_F.Text) Then DTO_VencSFN.Duodecimos_RF = txtNumDuodecimos_CorrenteAno_F.Text
        If IsNumeric(Me.txtNumDias_CorrenteAno_F.Text) Then DTO_VencSFN.Dias_RF = txtNumDias_CorrenteAno_F.Text
        If IsNumeric(Me.txtValorTotal_CorrenteAno_F.Text) Then DTO_VencSFN.Total_RF = txtValorTotal_CorrenteAno_F.Text
        If IsNumeric(Me.txtNumDuodecimos_AnosAnteriores_F.Text) Then DTO_VencSFN.Duodecimos_RAntF = txtNumDuodecimos_AnosAnteriores_F.Text
        If IsNumeric(Me.txtNumDias_AnosAnteriores_F.Text) Then DTO_VencSFN.Dias_RAntF = txtNumDias_AnosAnteriores_F.Text
        If IsNumeric(Me.txtValorTotal_AnosAnteriores_F.Text) Then DTO_VencSFN.Total_RAntF = txtValorTotal_AnosAnteriores_F.Text
        If IsNumeric(Me.txtFeriasPagasJunho.Text) Then DTO_VencSFN._FeriasJAPagas = txtFeriasPagasJunho.Text
        If IsNumeric(Me.txtOutrosRendimentosNatal.Text) Then DTO_VencSFN.OutrosRendimentos_Natal = txtOutrosRendimentosNatal.Text
        If IsNumeric(Me.txtVencBaseNatal2013.Text) Then DTO_VencSFN.ValorVencBase_Natal = txtVencBaseNatal2013.Text
        If IsNumeric(Me.txtTaxaReducaoNatal.Text) Then DTO_VencSFN.DiasTrabalho_Natal = txtTaxaReducaoNatal.Text
        If IsNumeric(Me.txtSubBaseNatal.Text) Then DTO_VencSFN.SubsidioBase_Natal = txtSubBaseNatal.Text
        If IsNumeric(Me.txtTotal_N2013.Text) Then DTO_VencSFN.Total_N = txtTotal_N2013.Text
        If IsNumeric(txtNumDuodecimos_N.Text) Then DTO_VencSFN.Duodecimos_N = txtNumDuodecimos_N.Text
        If IsNumeric(txtNumDias_N.Text) Then DTO_VencSFN.Dias_N = txtNumDias_N.Text
        If IsNumeric(Me.txtAlteracoesObrigatorias_N.Text) Then DTO_VencSFN.AlteracoesObrigatorias_N = txtAlteracoesObrigatorias_N.Text
        If IsNumeric(Me.txtAlteracoesFacultativas_N.Text) Then DTO_VencSFN.AlteracoesFacultativas_N = txtAlteracoesFacultativas_N.Text
        If IsNumeric(Me.txtAlteracoesObrigatorias_N_R.Text) Then DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores = txtAlteracoesObrigatorias_N_R.Text
        If IsNumeric(Me.txtAlteracoesFacultativas_N_R.Text) Then DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores = txtAlteracoesFacultativas_N_R.Text
        If IsNumeric(Me.txtNumDuodecimos_CorrenteAno_N.Text) Then DTO_VencSFN.Duodecimos_RN = txtNumDuodecimos_CorrenteAno_N.Text
        If IsNumeric(Me.txtNumDias_CorrenteAno_N.Text) Then DTO_VencSFN.Dias_RN = txtNumDias_CorrenteAno_N.Text
        If IsNumeric(Me.txtValorTotal_CorrenteAno_N.Text) Then DTO_VencSFN.Total_RN = txtValorTotal_CorrenteAno_N.Text
        If IsNumeric(Me.txtNumDuodecimos_AnosAnteriores_N.Text) Then DTO_VencSFN.Duodecimos_RAntN = txtNumDuodecimos_AnosAnteriores_N.Text
        If IsNumeric(Me.txtNumDias_AnosAnteriores_N.Text) Then DTO_VencSFN.Dias_RAntN = txtNumDias_AnosAnteriores_N.Text
        If IsNumeric(Me.txtValorTotal_AnosAnteriores_N.Text) Then DTO_VencSFN.Total_RAntN = txtValorTotal_AnosAnteriores_N.Text

        ' The Natal value is the base total plus the current-year total, rounded to 2 places. For
        ' example, 500.10 + 20.25 gives 520.35. AlterouNatal is True only when the rounded
        ' AnosAnteriores total is strictly positive; 0 or a negative amount gives False.
        ValorValidado_Natal = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_N + DTO_VencSFN.Total_RN, 2)
        ValorValidado_RNatal = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntN, 2)
        AlterouNatal = If(ValorValidado_RNatal > 0, True, False)

        ' Same rule for Ferias. Total_F plus Total_RF gives the validated value, and AlterouFerias
        ' depends only on Total_RAntF being above zero.
        ValorValidado_Ferias = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_F + DTO_VencSFN.Total_RF, 2)
        ValorValidado_RFerias = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.Total_RAntF, 2)
        AlterouFerias = If(ValorValidado_RFerias > 0, True, False)

        ValorAlterado = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatorias_F + DTO_VencSFN.AlteracoesObrigatorias_N, 2)
        ' The facultativas are summed across the Ferias and Natal sides. For example, 10.00 + 5.50
        ' gives 15.50. This sum, rather than the separate values, goes to the
        ' AlteracoesObrigatoriasFacultativas event.
        ValorAlterado_Facultativas = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativas_F + DTO_VencSFN.AlteracoesFacultativas_N, 2)
        ' These AnosAnteriores sums, obrigatorias and facultativas each across both sides, are
        ' sent only by the pre-2019 event.
        ValorAlterado_RNatal = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores + DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores, 2)
        ValorAlterado_RFacultativas = GLOBAL_.UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores + DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores, 2)

        ' The form is closed and disposed before the events fire. Listeners therefore react after
        ' the dialog is gone, and the remaining DTO fields are read after Dispose.
        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDadosNatal(ValorValidado_Natal, AlterouNatal, ValorValidado_RNatal)
        RaiseEvent AlterouDadosFerias(ValorValidado_Ferias, AlterouFerias, ValorValidado_RFerias)
        ' The obrigatorias are passed per side, unrounded, straight from the DTO. The facultativas
        ' go as the combined rounded sum.
        RaiseEvent AlteracoesObrigatoriasFacultativas(DTO_VencSFN.AlteracoesObrigatorias_F, DTO_VencSFN.AlteracoesObrigatorias_N, ValorAlterado_Facultativas)
        ' From 2019 on, the AnosAnteriores obrigatorias are passed per side and no AnosAnteriores
        ' facultativas are sent. Earlier years send both combined, rounded sums instead.
        If anoVencimento >= 2019 Then
            RaiseEvent AlteracoesObrigatoriasFacultativasRApos2019(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores, DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores)
        Else
            RaiseEvent AlteracoesObrigatoriasFacultativasR(ValorAlterado_RNatal, ValorAlterado_RFacultativas)
        End If


    End Sub

    ''' <summary>
    ''' Computes a total from the dias box and the subsidy-base box of the chosen side. It writes
    ''' the result to txtTotal_F or txtTotal_N2013. A non-numeric box counts as 0, so the total
    ''' becomes 0. The usual formula is pro rata over 365 days: for example, base 1460 with 73 days
    ''' gives 1460 / 365 * 73 = 292.00.
    ''' </summary>
    Private Sub CalculaValorTotalComDesconto(ByVal Ferias As Boolean)
        Dim NumDias As Double = 0
        Dim SubsidioBase As Double = 0
        Dim ValorTotal As Double = 0
        If Ferias Then
            If IsNumeric(txtNumDias_F.Text) Then NumDias = txtNumDias_F.Text
            If IsNumeric(txtSubBaseFerias.Text) Then SubsidioBase = txtSubBaseFerias.Text
            ' The daily value over 30 days, rounded to 2 places. Only the 2014 September–December
            ' branch uses it.
            Dim valorDiaSBase As Double = GLOBAL_.UtilService.Arredonda((SubsidioBase / 30), 2)
            ' The discount days are ceiling(dias * 25 / 365), capped at 22. For example, 200 days
            ' gives 13.70, which becomes 14. 365 days gives exactly 25, which is capped to 22.
            Dim DiasDesconto As Integer = Math.Ceiling(NumDias * 25 / 365)
            If DiasDesconto > 22 Then
                DiasDesconto = 22
            End If
            ' Years before 2014 and from 2015 on use the same pro-rata formula. Only months 9–12
            ' of 2014 use the discount formula. Example: base 900 gives 30.00 per day, and 30.00 *
            ' 1.365 * 14 days = 573.30.
            Select Case anoVencimento
                Case Is < 2014
                    ValorTotal = GLOBAL_.UtilService.Arredonda(SubsidioBase / 365 * NumDias, 2)
                Case 2014
                    Select Case mesVencimento
                        Case 1, 2, 3, 4, 5, 6, 7, 8
                            ValorTotal = GLOBAL_.UtilService.Arredonda(SubsidioBase / 365 * NumDias, 2)
                        Case Else
                            ValorTotal = GLOBAL_.UtilService.Arredonda((valorDiaSBase * 1.365) * DiasDesconto, 2)
                    End Select
                Case Is >= 2015
                    ValorTotal = GLOBAL_.UtilService.Arredonda(SubsidioBase / 365 * NumDias, 2)
            End Select
        Else
            ' The Natal side always uses the pro-rata formula, whatever the year or month.
            If IsNumeric(txtNumDias_N.Text) Then NumDias = txtNumDias_N.Text
            If IsNumeric(txtSubBaseNatal.Text) Then SubsidioBase = txtSubBaseNatal.Text
            ValorTotal = GLOBAL_.UtilService.Arredonda(SubsidioBase / 365 * NumDias, 2)
        End If
        If Ferias Then
            ' The Double goes into Text through default conversion, not the two-decimal formatter
            ' used in PopulateForm. For example, 292 is shown as "292".
            txtTotal_F.Text = ValorTotal
        Else
            txtTotal_N2013.Text = ValorTotal
        End If
    End Sub

    ''' <summary>
    ''' Derives the subsidy base from the vencimento-base box through sUtilVenc, passing the form's
    ''' year and month, a 0 and Nothing. A non-numeric box sends 0. CalculaValorTotalComDesconto
    ''' reads the box written here, so running this first makes the total reflect the new base.
    ''' </summary>
    Private Sub CalculaSubBase(ByVal Ferias As Boolean)
        Dim ValorBase As Double = 0
        If Ferias Then
            If IsNumeric(txtVencBaseFerias.Text) Then ValorBase = txtVencBaseFerias.Text
            txtSubBaseFerias.Text = sUtilVenc.CalculaValorSFN_ComDesconto(ValorBase, 0, anoVencimento, mesVencimento, Nothing)
        Else
            If IsNumeric(txtVencBaseNatal2013.Text) Then ValorBase = txtVencBaseNatal2013.Text
            txtSubBaseNatal.Text = sUtilVenc.CalculaValorSFN_ComDesconto(ValorBase, 0, anoVencimento, mesVencimento, Nothing)
        End If
    End Sub

#End Region
End Class

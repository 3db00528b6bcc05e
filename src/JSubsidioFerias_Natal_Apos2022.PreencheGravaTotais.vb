' Loads the Ferias and Natal subsidy figures held in DTO_VencSFN into the form's text boxes, lets
' the user edit them, and reports totals back to the caller through events. PopulateForm attaches
' validators and copies DTO values into the boxes, and BloqueiaDados can then lock most of them
' and hide the save button. CmdGravar_Click writes numeric box contents back into the same DTO,
' sums current-year and previous-year figures, closes the form and raises the events. DTO_VencSFN,
' anoVencimento and AplicouTaxa are shared state that must be set before PopulateForm runs; with
' no DTO, the boxes are left as they are and saving does nothing.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs

Partial Public Class JSubsidioFerias_Natal_Apos2022
    Inherits FormBase

    ''' <summary>
    ''' FKPessoal is used only to ask sPessoal whether that person is awaiting retirement; the
    ''' result goes to _AguardaApos. Every displayed value comes from the DTO_VencSFN field, not
    ''' from this argument.
    ''' </summary>
    Public Sub PopulateForm(ByVal FKPessoal As Integer)

        Me.Cursor = Cursors.WaitCursor

        _AguardaApos = sPessoal.checkPessoalAguardarAposentacao(FKPessoal)
        ' The flag is True only when the school in UserHelper.IDDaEscola has an empty list of
        ' rubrics for the reduction rate, so any returned item makes it False.
        _NaoTemDescontosParaTaxa = sRubr.GetListaRubricasAplicarTaxaReducao(UserHelper.IDDaEscola).Count = 0
        Me.txtOutrosRendimentosFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
        ' Counts of duodecimos and days get the integer validator, while every money field gets
        ' the signed decimal one, so deductions and corrections may be entered as negative
        ' amounts.
        Me.txtNumDuodecimos_F.Validator = Utils.PositiveInteger
        Me.txtVencBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDias_F.Validator = Utils.PositiveInteger
        Me.txtSubBaseFerias.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtTotal_F.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesObrigatorias_F.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesFacultativas_F.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesObrigatorias_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesFacultativas_F_R.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDuodecimos_CorrenteAno_F.Validator = Utils.PositiveInteger
        Me.txtNumDias_CorrenteAno_F.Validator = Utils.PositiveInteger
        Me.txtValorTotal_CorrenteAno_F.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDuodecimos_AnosAnteriores_F.Validator = Utils.PositiveInteger
        Me.txtNumDias_AnosAnteriores_F.Validator = Utils.PositiveInteger
        Me.txtValorTotal_AnosAnteriores_F.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtFeriasPagasJunho.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtOutrosRendimentosNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDuodecimos_N.Validator = Utils.PositiveInteger
        Me.txtDiasTrabalho.Validator = Utils.PositiveInteger
        Me.txtVencBaseNatal2013.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtTaxaReducaoNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtTotal_N2013.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDias_N.Validator = Utils.PositiveInteger
        Me.txtSubBaseNatal.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesObrigatorias_N.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesFacultativas_N.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesObrigatorias_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAlteracoesFacultativas_N_R.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDuodecimos_CorrenteAno_N.Validator = Utils.PositiveInteger
        Me.txtNumDias_CorrenteAno_N.Validator = Utils.PositiveInteger
        Me.txtValorTotal_CorrenteAno_N.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtNumDuodecimos_AnosAnteriores_N.Validator = Utils.PositiveInteger
        Me.txtNumDias_AnosAnteriores_N.Validator = Utils.PositiveInteger
        Me.txtValorTotal_AnosAnteriores_N.Validator = Utils.PositiveAndNegativeDecimal_V2

        If DTO_VencSFN IsNot Nothing Then
            ' Money values are shown through FormatarTexto2CasaDecimais, while duodecimo and day
            ' counts are assigned directly and rely on implicit conversion to text.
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
            txtFeriasPagasJunho.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN._FeriasJAPagas)
            txtOutrosRendimentosNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.OutrosRendimentos_Natal)
            txtNumDuodecimos_N.Text = DTO_VencSFN.Duodecimos_N
            txtVencBaseNatal2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.ValorVencBase_Natal)
            ' The txtTaxaReducaoNatal box receives DTO_VencSFN.DiasTrabalho_Natal, and
            ' CmdGravar_Click writes it back to the same property, so the pair round-trips.
            txtTaxaReducaoNatal.Text = DTO_VencSFN.DiasTrabalho_Natal
            txtSubBaseNatal.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.SubsidioBase_Natal)
            txtTotal_N2013.Text = Utils.FormatarTexto2CasaDecimais(DTO_VencSFN.Total_N)
            txtNumDias_N.Text = DTO_VencSFN.Dias_N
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

            ' From 2019 onward, each optional-adjustment panel is hidden only when both its
            ' current-year and previous-years values are zero. For example,
            ' AlteracoesFacultativas_F = 0 with AlteracoesFacultativasF_AnosAnteriores = 12.50
            ' keeps the Ferias panel visible.
            If anoVencimento >= 2019 Then
                If DTO_VencSFN.AlteracoesFacultativas_F = 0 AndAlso DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores = 0 Then
                    flwAltFacultFerias.Visible = False
                End If
                If DTO_VencSFN.AlteracoesFacultativas_N = 0 AndAlso DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores = 0 Then
                    flwAltFacultNatal.Visible = False
                End If
            End If
        End If

        ' This runs even when DTO_VencSFN is Nothing. Once AplicouTaxa is True, the two
        ' other-income boxes stay read-only whatever they hold.
        txtOutrosRendimentosFerias.Enabled = Not AplicouTaxa
        txtOutrosRendimentosNatal.Enabled = Not AplicouTaxa

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables the day, duodecimo, base, total and mandatory-adjustment boxes and hides CmdGravar.
    ''' With the button gone, nothing on this form copies edits back into DTO_VencSFN. The
    ''' other-income, optional-adjustment, Ferias sub-base, June-paid and Natal base boxes are not
    ''' touched here.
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
        txtSubBaseNatal.Enabled = False
        txtTotal_N2013.Enabled = False
        txtTaxaReducaoNatal.Enabled = False
        txtValorTotal_AnosAnteriores_N.Enabled = False
        txtValorTotal_CorrenteAno_N.Enabled = False
        ' Hiding the button, rather than disabling it, also removes it from the layout.
        CmdGravar.Visible = False
    End Sub

    ''' <summary>
    ''' Copies every box back into DTO_VencSFN, computes the grouped sums and then hands them to
    ''' listeners through four events. Each current-year total combines the main amount with the
    ''' current-year recovery amount, while previous-years amounts are kept separate and also
    ''' produce a flag.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim valorTotalNatal As Double = 0
        Dim natalRecupera As Boolean
        Dim valorTotalNatalRecupera As Double = 0
        Dim valorTotalFerias As Double = 0
        Dim feriasRecupera As Boolean = False
        Dim valorTotalFeriasRecupera As Double = 0
        Dim obrigFeriasNatal As Double = 0
        Dim facFeriasNatal As Double = 0
        Dim obrigFeriasNatalRecupera As Double = 0
        Dim facFeriasNatalRecupera As Double = 0

        ' Without a DTO there is nothing to write back to, so the form stays open and no event is
        ' raised.
        If DTO_VencSFN Is Nothing Then Exit Sub

        ' Ferias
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
        If IsNumeric(txtFeriasPagasJunho.Text) Then DTO_VencSFN._FeriasJAPagas = txtFeriasPagasJunho.Text

        ' Natal
        If IsNumeric(txtOutrosRendimentosNatal.Text) Then DTO_VencSFN.OutrosRendimentos_Natal = txtOutrosRendimentosNatal.Text
        If IsNumeric(txtVencBaseNatal2013.Text) Then DTO_VencSFN.ValorVencBase_Natal = txtVencBaseNatal2013.Text
        If IsNumeric(txtTaxaReducaoNatal.Text) Then DTO_VencSFN.DiasTrabalho_Natal = txtTaxaReducaoNatal.Text
        If IsNumeric(txtSubBaseNatal.Text) Then DTO_VencSFN.SubsidioBase_Natal = txtSubBaseNatal.Text
        If IsNumeric(txtTotal_N2013.Text) Then DTO_VencSFN.Total_N = txtTotal_N2013.Text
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

        ' Natal actual ano
        valorTotalNatal = UtilService.Arredonda(DTO_VencSFN.Total_N + DTO_VencSFN.Total_RN, 2)
        ' Natal ano anterior
        valorTotalNatalRecupera = UtilService.Arredonda(DTO_VencSFN.Total_RAntN, 2)
        ' The recovery flag is derived only from the previous-years amount. Total_RAntN = 150 sets
        ' natalRecupera to True, and 0 sets it to False.
        If valorTotalNatalRecupera <> 0 Then natalRecupera = True Else natalRecupera = False

        ' Férias actual ano
        valorTotalFerias = UtilService.Arredonda(DTO_VencSFN.Total_F + DTO_VencSFN.Total_RF, 2)
        ' Férias ano anterior
        valorTotalFeriasRecupera = UtilService.Arredonda(DTO_VencSFN.Total_RAntF, 2)
        If valorTotalFeriasRecupera <> 0 Then feriasRecupera = True Else feriasRecupera = False

        'Férias Natal ano actual
        obrigFeriasNatal = UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatorias_F + DTO_VencSFN.AlteracoesObrigatorias_N, 2)
        'Férias Natal ano anterior
        obrigFeriasNatalRecupera = UtilService.Arredonda(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores + DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores, 2)
        'Férias Natal ano actual
        facFeriasNatal = UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativas_F + DTO_VencSFN.AlteracoesFacultativas_N, 2)
        'Férias Natal ano anterior
        facFeriasNatalRecupera = UtilService.Arredonda(DTO_VencSFN.AlteracoesFacultativasF_AnosAnteriores + DTO_VencSFN.AlteracoesFacultativasN_AnosAnteriores, 2)

        ' The events below are raised after Close and Dispose, using the locals computed above
        ' and, for the last events, values still read from DTO_VencSFN.
        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDadosNatal(valorTotalNatal, natalRecupera, valorTotalNatalRecupera)
        RaiseEvent AlterouDadosFerias(valorTotalFerias, feriasRecupera, valorTotalFeriasRecupera)
        ' The arguments are Ferias mandatory, then Natal mandatory, then combined Ferias plus
        ' Natal optional. For example, 10, 20 and optional values 5 and 7 give 10, 20 and 12.
        RaiseEvent AlteracoesObrigatoriasFacultativas(DTO_VencSFN.AlteracoesObrigatorias_F, DTO_VencSFN.AlteracoesObrigatorias_N, facFeriasNatal)
        ' From 2019 the previous-years mandatory values go out separately per subsidy and no
        ' previous-years optional value is sent; earlier years get the two combined sums instead.
        If anoVencimento >= 2019 Then
            RaiseEvent AlteracoesObrigatoriasFacultativasRApos2019(DTO_VencSFN.AlteracoesObrigatoriasF_AnosAnteriores, DTO_VencSFN.AlteracoesObrigatoriasN_AnosAnteriores)
        Else
            RaiseEvent AlteracoesObrigatoriasFacultativasR(obrigFeriasNatalRecupera, facFeriasNatalRecupera)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the total box from the days box and the sub-base box of the chosen subsidy. It
    ''' reads txtSubBaseFerias or txtSubBaseNatal, so CalculaSubBase has to run first for the total
    ''' to reflect a new base.
    ''' </summary>
    Private Sub CalculaValorTotalComDesconto(ByVal Ferias As Boolean)
        Dim _Dias As Double = 0, _BaseCalculo As Double = 0, _ValorTotal As Double = 0
        If Ferias Then
            ' A non-numeric days or base box counts as zero, which makes the total 0.
            If IsNumeric(txtNumDias_F.Text) Then _Dias = txtNumDias_F.Text
            If IsNumeric(txtSubBaseFerias.Text) Then _BaseCalculo = txtSubBaseFerias.Text
            ' Ferias example: base 1100 and 11 days give 1100 / 22 * 11 = 550.00.
            _ValorTotal = UtilService.Arredonda(_BaseCalculo / 22 * _Dias, 2)
        Else
            If IsNumeric(txtNumDias_N.Text) Then _Dias = txtNumDias_N.Text
            If IsNumeric(txtSubBaseNatal.Text) Then _BaseCalculo = txtSubBaseNatal.Text
            ' Natal example: base 730 and 100 days give 730 / 365 * 100 = 200.00.
            _ValorTotal = UtilService.Arredonda(_BaseCalculo / 365 * _Dias, 2)
        End If
        If Ferias Then
            ' The Double is assigned to Text by implicit conversion, so it is not passed through
            ' FormatarTexto2CasaDecimais as PopulateForm does.
            txtTotal_F.Text = _ValorTotal
        Else
            txtTotal_N2013.Text = _ValorTotal
        End If

    End Sub

    ''' <summary>
    ''' Fills the sub-base box from the base-salary box. Ferias copies the value unchanged, so 1100
    ''' stays 1100. Natal passes it through sUtilVenc.CalculaValorSFN_ComDesconto together with
    ''' anoVencimento and mesVencimento.
    ''' </summary>
    Private Sub CalculaSubBase(ByVal Ferias As Boolean)
        Dim _Vencimento As Double = 0
        If Ferias Then
            ' Non-numeric text leaves _Vencimento at 0, so the sub-base box is set to 0 rather
            ' than left as it was.
            If IsNumeric(txtVencBaseFerias.Text) Then _Vencimento = txtVencBaseFerias.Text
            txtSubBaseFerias.Text = _Vencimento
        Else
            If IsNumeric(txtVencBaseNatal2013.Text) Then _Vencimento = txtVencBaseNatal2013.Text
            ' The second and fifth arguments are passed as Nothing, so this call depends only on
            ' the value, the year and the month.
            txtSubBaseNatal.Text = sUtilVenc.CalculaValorSFN_ComDesconto(_Vencimento, Nothing, anoVencimento, mesVencimento, Nothing)
        End If

    End Sub
End Class

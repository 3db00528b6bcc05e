' Recalculates the Ferias and Natal subsidy totals on this form when the user presses Enter in one
' of its numeric text boxes. Each calculation reads its inputs from text boxes, treats non-numeric
' text as zero, combines them with the form-wide anoVencimento, mesVencimento or PVencBase values,
' and writes the result back into a total text box. Some results are inputs to later steps:
' CalculaSubBase fills the subsidy base box that CalculaValorTotalComDesconto then reads, so the
' base-salary handlers call them in that order.
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Partial Public Class JSubsidioFerias_Natal_Apos2017
    Inherits InovarMais.Core.Web.FormBase


#Region "Métodos da InovarServices"

#End Region


#Region "Delegates & Events"
    ''' <summary>
    ''' Signature carrying the obligatory totals split into Ferias and Natal, plus one optional
    ''' total.
    ''' </summary>
    Public Delegate Sub AlteracoesObrigatoriasFacultativasEventHandler(ByVal TotalObrigatoriasFerias As Double, ByVal TotalObrigatoriasNatal As Double, ByVal TotalFacultativas As Double)
    ''' <summary>
    ''' Same shape for the R totals, with a single obligatory and a single optional amount.
    ''' </summary>
    Public Delegate Sub AlteracoesObrigatoriasFacultativasREventHandler(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)
    ''' <summary>
    ''' Signature reporting the Ferias total, whether a retroactive amount applies and its value.
    ''' </summary>
    Public Delegate Sub AlterouDadosFeriasEventHandler(ByVal TotalFerias As Double, ByVal TemRetroactivoFerias As Boolean, ByVal TotalRetroactivoFerias As Double)
    Public Delegate Sub AlterouDadosNatalEventHandler(ByVal TotalNatal As Double, ByVal TemRetroactivoNatal As Boolean, ByVal TotalRetroactivoNatal As Double)
#End Region

#Region "Calcula"

#Region "Desconto"
    ''' <summary>
    ''' Computes the Ferias total (Ferias = True) or the Natal total (False) from the day count and
    ''' subsidy base boxes and writes it into txtTotal_F or txtTotal_N.
    ''' </summary>
    Private Sub CalculaValorTotalComDesconto(ByVal Ferias As Boolean)
        ' Each value stays 0 when its box holds non-numeric text, so an empty box gives a total of
        ' 0 rather than an error.
        Dim NumDias As Double = 0, SubBase As Double = 0, TotalSub As Double = 0, ValorDiario As Double = 0
        Dim nDiasSubFerias As Integer = 0


        If Ferias Then 'Ferias
            If IsNumeric(txtNumDias_F.Text) Then NumDias = CDbl(txtNumDias_F.Text)
            If IsNumeric(txtSubBaseFerias.Text) Then SubBase = CDbl(txtSubBaseFerias.Text)
            ' ValorDiario and nDiasSubFerias are computed on every Ferias call but only the
            ' September–December 2014 branch uses them.
            ValorDiario = UtilService.Arredonda(SubBase / 30, 2)
            ' Days are scaled from a 365-day year to 25 and rounded up, e.g. 100 days gives
            ' 100*25/365 = 6.85, so 7; the result is then capped at 22.
            nDiasSubFerias = CInt(Math.Ceiling(NumDias * 25 / 365))
            If nDiasSubFerias > 22 Then
                nDiasSubFerias = 22
            End If

            ' Every year except September–December 2014 uses the proportional formula
            ' SubBase/365*NumDias, e.g. base 730 over 365 days gives 730.
            Select Case anoVencimento
                Case Is < 2014
                    TotalSub = UtilService.Arredonda(SubBase / 365 * NumDias, 2)
                Case 2014
                    Select Case mesVencimento
                        Case 1, 2, 3, 4, 5, 6, 7, 8
                            TotalSub = UtilService.Arredonda(SubBase / 365 * NumDias, 2)
                        Case Else
                            ' Example: base 730 gives ValorDiario 24.33; 365 days gives 25, capped
                            ' at 22; 24.33*1.365*22 = 730.6299 before Arredonda.
                            TotalSub = UtilService.Arredonda(ValorDiario * 1.365 * nDiasSubFerias, 2)
                    End Select

                Case Is >= 2015
                    TotalSub = UtilService.Arredonda(SubBase / 365 * NumDias, 2)
            End Select
        Else  'Natal
            ' Natal has no year or month branching and always uses the proportional formula.
            If IsNumeric(txtNumDias_N.Text) Then NumDias = CDbl(txtNumDias_N.Text)
            If IsNumeric(txtSubBaseNatal.Text) Then SubBase = CDbl(txtSubBaseNatal.Text)
            TotalSub = UtilService.Arredonda(SubBase / 365 * NumDias, 2)
        End If

        If Ferias Then
            ' The Double is converted implicitly to text, so its format follows the current
            ' culture.
            txtTotal_F.Text = TotalSub
        Else
            txtTotal_N.Text = TotalSub
        End If
    End Sub

    ''' <summary>
    ''' Derives the subsidy base box from the base salary box for Ferias or Natal, using the current
    ''' anoVencimento and mesVencimento.
    ''' </summary>
    Private Sub CalculaSubBase(ByVal Ferias As Boolean)
        Dim VencBase As Double = 0

        If Ferias Then
            If IsNumeric(txtVencBaseFerias.Text) Then VencBase = CDbl(txtVencBaseFerias.Text)
            ' A non-numeric salary box passes 0; the returned value replaces whatever the user
            ' typed in the subsidy base box.
            txtSubBaseFerias.Text = sUtilVenc.CalculaValorSFN_ComDesconto(VencBase, 0, anoVencimento, mesVencimento, Nothing)
        Else
            If IsNumeric(txtVencBaseNatal.Text) Then VencBase = CDbl(txtVencBaseNatal.Text)
            txtSubBaseNatal.Text = sUtilVenc.CalculaValorSFN_ComDesconto(VencBase, 0, anoVencimento, mesVencimento, Nothing)
        End If
    End Sub


#End Region

#Region "Retroactivo"

    ''' <summary>
    ''' Computes the current-year retroactive amount from either a day count (Dias = True) or a
    ''' count of twelfths (Dias = False).
    ''' </summary>
    Private Sub CalculaRetroactivoCorrenteAno(ByVal Ferias As Boolean, ByVal Dias As Boolean)
        Dim NumDias As Double = 0, NumDuodecimos As Double = 0, TotalRetroAno As Double = 0

        If Dias Then
            If Ferias Then  'Ferias
                If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then NumDias = CDbl(txtNumDias_CorrenteAno_F.Text)
                ' The twelfths box is cleared so the days and twelfths inputs never count
                ' together.
                txtNumDuodecimos_CorrenteAno_F.Text = 0
            Else  'Natal
                If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then NumDias = CDbl(txtNumDias_CorrenteAno_N.Text)
                txtNumDuodecimos_CorrenteAno_N.Text = 0
            End If
        Else
            If Ferias Then  'Ferias
                ' The days box is cleared so only the twelfths entered here count.
                txtNumDias_CorrenteAno_F.Text = 0
                If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_F.Text)
            Else  'Natal
                txtNumDias_CorrenteAno_N.Text = 0
                If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_N.Text)
            End If
        End If
        ' Twelfths use PVencBase/12 and days use PVencBase/30, e.g. PVencBase 1200 with 3 twelfths
        ' gives 300, or with 15 days gives 600.
        TotalRetroAno = UtilService.Arredonda(((PVencBase / 12) * NumDuodecimos) + ((PVencBase / 30) * NumDias), 2)

        If Ferias Then
            txtValorTotal_CorrenteAno_F.Text = TotalRetroAno
        Else
            txtValorTotal_CorrenteAno_N.Text = TotalRetroAno
        End If
    End Sub

    ''' <summary>
    ''' Same rules and formula as CalculaRetroactivoCorrenteAno, applied to the previous-years
    ''' boxes.
    ''' </summary>
    Private Sub CalculaRetroactivoAnosAnteriores(ByVal Ferias As Boolean, ByVal Dias As Boolean)
        Dim NumDias As Double = 0, NumDuodecimos As Double = 0, TotalRetroAnosAnteriores As Double = 0

        If Dias Then
            If Ferias Then  'Ferias
                If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then NumDias = CDbl(txtNumDias_AnosAnteriores_F.Text)
                txtNumDuodecimos_AnosAnteriores_F.Text = 0
            Else  'Natal
                If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then NumDias = CDbl(txtNumDias_AnosAnteriores_N.Text)
                txtNumDuodecimos_AnosAnteriores_N.Text = 0
            End If
        Else
            If Ferias Then  'Ferias
                txtNumDias_AnosAnteriores_F.Text = 0
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_F.Text)
            Else  'Natal
                txtNumDias_AnosAnteriores_N.Text = 0
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_N.Text)
            End If
        End If
        ' Since one of the two counts is always zero here, the total comes from a single unit.
        TotalRetroAnosAnteriores = UtilService.Arredonda(((PVencBase / 12) * NumDuodecimos) + ((PVencBase / 30) * NumDias), 2)

        If Ferias Then
            txtValorTotal_AnosAnteriores_F.Text = TotalRetroAnosAnteriores
        Else
            txtValorTotal_AnosAnteriores_N.Text = TotalRetroAnosAnteriores
        End If
    End Sub


#End Region

#End Region

#Region "EnterKeyDown"
    ''' <summary>
    ''' Each Enter handler maps its box to the calculation it feeds, passing True for Ferias boxes
    ''' and False for Natal boxes.
    ''' </summary>
    Private Sub txtNumDias_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_F.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_N.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    ''' <summary>
    ''' Day-count boxes pass Dias = True, so entering days clears the matching twelfths box.
    ''' </summary>
    Private Sub txtNumDias_CorrenteAno_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, True)
    End Sub

    Private Sub txtNumDias_CorrenteAno_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, True)
    End Sub

    ''' <summary>
    ''' Twelfths boxes pass Dias = False, so entering twelfths clears the matching days box.
    ''' </summary>
    Private Sub txtNumDuodecimos_CorrenteAno_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, False)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, False)
    End Sub


    ''' <summary>
    ''' The previous-years boxes follow the same True/False pattern as the current-year ones.
    ''' </summary>
    Private Sub txtNumDias_AnosAnteriores_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, True)
    End Sub

    Private Sub txtNumDias_AnosAnteriores_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, True)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, False)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, False)
    End Sub


    ''' <summary>
    ''' CalculaSubBase must run first because CalculaValorTotalComDesconto reads the subsidy base
    ''' box that it fills.
    ''' </summary>
    Private Sub txtVencBaseFerias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseFerias.EnterKeyDown
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtVencBaseNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal.EnterKeyDown
        CalculaSubBase(False)
        CalculaValorTotalComDesconto(False)
    End Sub

    ''' <summary>
    ''' Editing the subsidy base directly skips CalculaSubBase, so the typed base is kept.
    ''' </summary>
    Private Sub txtSubBaseNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    Private Sub txtSubBaseFerias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseFerias.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub


    ''' <summary>
    ''' The 2013 base salary box passes "VB" to CalculaValorNatalDuodecimos.
    ''' </summary>
    Private Sub txtVencBaseNatal2013_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal2013.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub

    Private Sub txtTaxaReducaoNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTaxaReducaoNatal.EnterKeyDown
        ' The reduction rate box passes "T" instead.
        CalculaValorNatalDuodecimos("T")
    End Sub

    Private Sub txtSubBaseNatal2_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal2.EnterKeyDown
        ' The second Natal subsidy base box passes an empty key.
        CalculaValorNatalDuodecimos("")
    End Sub

    Private Sub txtOutrosRendimentosNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtOutrosRendimentosNatal.EnterKeyDown
        ' Other income passes the same "VB" key as the 2013 base salary box.
        CalculaValorNatalDuodecimos("VB")
    End Sub

#End Region

End Class

' Calculates retroactive subsidy amounts for the current year and for previous years, in F
' (Ferias) and N (Natal) variants, and wires Enter-key handlers on the form's text boxes to these
' and other recalculation methods. Each handler passes two flags: one picks the F or N controls,
' the other picks whether the count is in days or in twelfths. The calculation reads the chosen
' count box and zeroes the other input box. It then derives the value from PVencBase and writes it
' into the matching total box. The file also declares the delegate types used to report changed
' totals.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices

Partial Public Class JSubsidioFerias_Natal_Apos2022
    Inherits FormBase

#Region "Calculo Retroactivo"

    ''' <summary>
    ''' Because the unused input box is reset to "0" and its variable stays 0, only one term of the
    ''' formula below contributes. Text that is not numeric leaves the count at 0, so the total
    ''' becomes 0.00 rather than raising an error.
    ''' </summary>
    Private Sub CalculaRetroactivoCorrenteAno(ByVal Ferias As Boolean, ByVal Dias As Boolean)
        Dim nDias As Double = 0
        Dim nDuodecimos As Double = 0
        Dim nValor As Double = 0

        If Dias Then
            If Ferias Then
                If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then nDias = CDbl(txtNumDias_CorrenteAno_F.Text)
                txtNumDuodecimos_CorrenteAno_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then nDias = CDbl(txtNumDias_CorrenteAno_N.Text)
                txtNumDuodecimos_CorrenteAno_N.Text = "0"
            End If
        Else
            If Ferias Then
                txtNumDias_CorrenteAno_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then nDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_F.Text)
            Else
                txtNumDias_CorrenteAno_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then nDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_N.Text)
            End If
        End If

        ' For F with anoVencimento of 2025 or later, one day is worth PVencBase/22; otherwise it
        ' is worth PVencBase/30. For example, with PVencBase 1100 and 5 days, F in 2025 gives
        ' 1100/22*5 = 250.00 and N gives 1100/30*5 = 183.33 after rounding to 2 decimals. Three
        ' twelfths give 1100/12*3 = 275.00 for either variant.
        If anoVencimento >= 2025 AndAlso Ferias Then
            nValor = GLOBAL_.UtilService.Arredonda(Me.PVencBase / 12 * nDuodecimos + PVencBase / 22 * nDias, 2)
        Else
            nValor = GLOBAL_.UtilService.Arredonda(Me.PVencBase / 12 * nDuodecimos + PVencBase / 30 * nDias, 2)
        End If
        ' The rounded Double is put into the Text property through implicit conversion to a
        ' string.
        If Ferias Then
            txtValorTotal_CorrenteAno_F.Text = nValor
        Else
            txtValorTotal_CorrenteAno_N.Text = nValor
        End If

    End Sub

    ''' <summary>
    ''' Mirrors CalculaRetroactivoCorrenteAno line for line but uses the AnosAnteriores controls. A
    ''' change to the day divisor or the year threshold must be made in both methods to keep the two
    ''' sections consistent.
    ''' </summary>
    Private Sub CalculaRetroactivoAnosAnteriores(ByVal Ferias As Boolean, ByVal Dias As Boolean)
        Dim nDias As Double = 0
        Dim nDuodecimos As Double = 0
        Dim nValor As Double = 0

        If Dias Then
            If Ferias Then
                If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then nDias = CDbl(txtNumDias_AnosAnteriores_F.Text)
                txtNumDuodecimos_AnosAnteriores_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then nDias = CDbl(txtNumDias_AnosAnteriores_N.Text)
                txtNumDuodecimos_AnosAnteriores_N.Text = "0"
            End If
        Else
            If Ferias Then
                txtNumDias_AnosAnteriores_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then nDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_F.Text)
            Else
                txtNumDias_AnosAnteriores_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then nDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_N.Text)
            End If
        End If
        ' Uses the same rate rule as the current-year calculation: a 22-day divisor only for F
        ' from 2025 on, and a 30-day divisor otherwise.
        If anoVencimento >= 2025 AndAlso Ferias Then
            nValor = GLOBAL_.UtilService.Arredonda(Me.PVencBase / 12 * nDuodecimos + PVencBase / 22 * nDias, 2)
        Else
            nValor = GLOBAL_.UtilService.Arredonda(Me.PVencBase / 12 * nDuodecimos + PVencBase / 30 * nDias, 2)
        End If
        If Ferias Then
            txtValorTotal_AnosAnteriores_F.Text = nValor
        Else
            txtValorTotal_AnosAnteriores_N.Text = nValor
        End If

    End Sub

#End Region


#Region "Eventos Domínio Facultativas"


    ''' <summary>
    ''' The plain day-count boxes do not go through the retroactive calculation. They recalculate
    ''' the discounted total, with True selecting F and False selecting N.
    ''' </summary>
    Private Sub txtNumDias_F_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_F.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_N_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_N.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    ''' <summary>
    ''' The first argument chooses F (True) or N (False), and the second chooses days (True) or
    ''' twelfths (False). Pressing Enter in either box of a pair overwrites the other box with "0".
    ''' </summary>
    Private Sub txtNumDias_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, True)
    End Sub

    Private Sub txtNumDias_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, True)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, False)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, False)
    End Sub


    ''' <summary>
    ''' These handlers repeat the current-year pattern for the previous-years boxes.
    ''' </summary>
    Private Sub txtNumDias_AnosAnteriores_F_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, True)
    End Sub

    Private Sub txtNumDias_AnosAnteriores_N_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDias_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, True)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_F_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, False)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_N_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, False)
    End Sub

#End Region

#Region "EVENTOS Domínio Obrigatórias"

    ''' <summary>
    ''' The sub-base step runs before the discounted F total is recalculated, so the total is
    ''' computed after any change made by CalculaSubBase.
    ''' </summary>
    Private Sub txtVencBaseFerias_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtVencBaseFerias.EnterKeyDown
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub

    ''' <summary>
    ''' The N sub-base box only triggers the discounted total and has no sub-base step first.
    ''' </summary>
    Private Sub txtSubBaseNatal_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtSubBaseNatal.EnterKeyDown
        CalculaValorTotalComDesconto(False)

    End Sub

    Private Sub txtSubBaseFerias_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtSubBaseFerias.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    '2 Prestação
    Private Sub txtVencBaseNatal2013_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtVencBaseNatal2013.EnterKeyDown
        ' The base-value box and the other-income box both pass "VB", and the reduction-rate box
        ' passes "T".
        CalculaValorNatalDuodecimos("VB")
    End Sub

    Private Sub txtTaxaReducaoNatal_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtTaxaReducaoNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("T")
    End Sub

    ''' <summary>
    ''' This declaration has no Handles clause, so nothing here attaches it to a control. It passes
    ''' an empty code.
    ''' </summary>
    Private Sub txtSubBaseNatal2_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs)
        CalculaValorNatalDuodecimos("")
    End Sub

    Private Sub txtOutrosRendimentosNatal_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtOutrosRendimentosNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub

#End Region

#Region "Declaracao Eventos"

    ''' <summary>
    ''' The Ferias and Natal handlers each carry the overall total, a flag saying whether a
    ''' retroactive amount applies, and that retroactive total.
    ''' </summary>
    Public Delegate Sub AlterouDadosFeriasEventHandler(ByVal TotalFerias As Double, ByVal TemRetroactivoFerias As Boolean, ByVal TotalRetroactivoFerias As Double)
    Public Delegate Sub AlterouDadosNatalEventHandler(ByVal TotalNatal As Double, ByVal TemRetroactivoNatal As Boolean, ByVal TotalRetroactivoNatal As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasEventHandler(ByVal TotalObrigatoriasFerias As Double, ByVal TotalObrigatoriasNatal As Double, ByVal TotalFacultativas As Double)

    ''' <summary>
    ''' The R variants carry retroactive totals only: one splits mandatory from optional, and the
    ''' Apos2019 variant splits mandatory F from mandatory N.
    ''' </summary>
    Public Delegate Sub AlteracoesObrigatoriasFacultativasREventHandler(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasRApos2019EventHandler(ByVal TotalObrigatoriasFeriasR As Double, ByVal TotalObrigatoriasNatalR As Double)
#End Region

End Class

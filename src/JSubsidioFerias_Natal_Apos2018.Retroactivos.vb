' Works out retroactive holiday (F) and Christmas (N) subsidy amounts for the current year and for
' earlier years, from a count of days or of twelfths typed into text boxes. Pressing Enter in an
' input box runs a handler that only picks the calculation and its flags. Both retroactive
' calculations read the shared PVencBase property, so it must be set before the user presses
' Enter. Other handlers send base, rate and other-income edits to CalculaValorTotalComDesconto,
' CalculaSubBase and CalculaValorNatalDuodecimos.
Imports InovarServices.GLOBAL_

Partial Public Class JSubsidioFerias_Natal_Apos2018
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' These delegate signatures pass subsidy totals as Double values, with Boolean flags telling
    ''' whether a retroactive amount is present.
    ''' </summary>
    Public Delegate Sub AlteracoesObrigatoriasFacultativasEventHandler(TotalObrigatoriasFerias As Double, TotalObrigatoriasNatal As Double, TotalFacultativas As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasRApos2019EventHandler(TotalObrigatoriasFeriasR As Double, TotalObrigatoriasNatalR As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasREventHandler(TotalObrigatoriasR As Double, TotalFacultativasR As Double)
    Public Delegate Sub AlterouDadosFeriasEventHandler(TotalFerias As Double, TemRetroactivoFerias As Boolean, TotalRetroactivoFerias As Double)
    Public Delegate Sub AlterouDadosNatalEventHandler(TotalNatal As Double, TemRetroactivoNatal As Boolean, TotalRetroactivoNatal As Double)

    ''' <summary>
    ''' Monthly base read by both retroactive calculations. If it is left at 0, every retroactive
    ''' total comes out as 0.
    ''' </summary>
    Public Property PVencBase As Double
    ''' <summary>
    ''' Ferias chooses the holiday (F) or Christmas (N) boxes. Dias chooses whether the count is in
    ''' days or in twelfths. The two counts exclude each other, so the unused box is reset to "0"
    ''' and its variable stays 0.
    ''' </summary>
    Private Sub CalculaRetroactivoCorrenteAno(Ferias As Boolean, Dias As Boolean)

        Dim dblNumDias As Double = 0
        Dim dblNumDuodecimos As Double = 0
        Dim dblValorTotal As Double = 0

        If Dias = True Then
            If Ferias = True Then
                ' Text that is not numeric leaves the count at 0 and gives no error, so the total
                ' becomes 0.
                If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then dblNumDias = CDbl(txtNumDias_CorrenteAno_F.Text)
                txtNumDuodecimos_CorrenteAno_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then dblNumDias = CDbl(txtNumDias_CorrenteAno_N.Text)
                txtNumDuodecimos_CorrenteAno_N.Text = "0"
            End If
        Else
            If Ferias = True Then
                txtNumDias_CorrenteAno_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then dblNumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_F.Text)
            Else
                txtNumDias_CorrenteAno_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then dblNumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_N.Text)
            End If
        End If

        ' Only one term is non-zero, because the other count is still 0. For example, with
        ' PVencBase 1200, 3 twelfths give 1200/12*3 = 300 and 10 days give 1200/30*10 = 400,
        ' rounded to two decimals.
        dblValorTotal = UtilService.Arredonda((Me.PVencBase / 12) * dblNumDuodecimos + (Me.PVencBase / 30) * dblNumDias, 2)

        If Ferias Then
            ' CStr formats the number with the current culture, so the decimal separator depends
            ' on the locale.
            Me.txtValorTotal_CorrenteAno_F.Text = CStr(dblValorTotal)
        Else
            Me.txtValorTotal_CorrenteAno_N.Text = CStr(dblValorTotal)
        End If

    End Sub

    ''' <summary>
    ''' Same rules and formula as the current-year calculation, but applied to the earlier-years
    ''' boxes. A change to the formula must be made in both methods to keep them consistent.
    ''' </summary>
    Private Sub CalculaRetroactivoAnosAnteriores(Ferias As Boolean, Dias As Boolean)

        Dim dblNumDias As Double = 0
        Dim dblNumDuodecimos As Double = 0
        Dim dblValorTotal As Double = 0

        If Dias Then
            If Ferias Then
                If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then dblNumDias = CDbl(txtNumDias_AnosAnteriores_F.Text)
                txtNumDuodecimos_AnosAnteriores_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then dblNumDias = CDbl(txtNumDias_AnosAnteriores_N.Text)
                txtNumDuodecimos_AnosAnteriores_N.Text = "0"
            End If
        Else
            If Ferias Then
                txtNumDias_AnosAnteriores_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then dblNumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_F.Text)
            Else
                txtNumDias_AnosAnteriores_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then dblNumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_N.Text)
            End If
        End If

        dblValorTotal = UtilService.Arredonda((Me.PVencBase / 12) * dblNumDuodecimos + (Me.PVencBase / 30) * dblNumDias, 2)

        If Ferias Then
            Me.txtValorTotal_AnosAnteriores_F.Text = CStr(dblValorTotal)
        Else
            Me.txtValorTotal_AnosAnteriores_N.Text = CStr(dblValorTotal)
        End If

    End Sub

    ''' <summary>
    ''' Enter in a days box sends the value to the discounted-total calculation. True means holiday
    ''' and False means Christmas.
    ''' </summary>
    Private Sub txtNumDias_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_F.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_N.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    ''' <summary>
    ''' The flag pair is (Ferias, Dias). A days box passes Dias = True and a twelfths box passes
    ''' False, which decides which of the pair gets zeroed.
    ''' </summary>
    Private Sub txtNumDias_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, True)
    End Sub

    Private Sub txtNumDias_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, True)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, False)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, False)
    End Sub

    ''' <summary>
    ''' The earlier-years boxes use the same flag pattern as the current-year boxes.
    ''' </summary>
    Private Sub txtNumDias_AnosAnteriores_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, True)
    End Sub

    Private Sub txtNumDias_AnosAnteriores_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, True)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_F.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(True, False)
    End Sub

    Private Sub txtNumDuodecimos_AnosAnteriores_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_AnosAnteriores_N.EnterKeyDown
        CalculaRetroactivoAnosAnteriores(False, False)
    End Sub

    ''' <summary>
    ''' The holiday base box runs CalculaSubBase and then the discounted total, in that order. The
    ''' Christmas sub-base box runs only the total.
    ''' </summary>
    Private Sub txtVencBaseFerias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseFerias.EnterKeyDown
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtSubBaseNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    Private Sub txtSubBaseFerias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseFerias.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    ''' <summary>
    ''' The string argument tells CalculaValorNatalDuodecimos which input changed. Both the base box
    ''' and the other-income box pass "VB".
    ''' </summary>
    Private Sub txtVencBaseNatal2013_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal2013.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub

    Private Sub txtTaxaReducaoNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTaxaReducaoNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("T")
    End Sub

    ''' <summary>
    ''' This handler passes an empty string, unlike the other Christmas handlers, which pass "VB" or
    ''' "T".
    ''' </summary>
    Private Sub txtSubBaseNatal2_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs)
        CalculaValorNatalDuodecimos("")
    End Sub

    ''' <summary>
    ''' Other income takes the same "VB" path as the base field, so both are recalculated in the
    ''' same way.
    ''' </summary>
    Private Sub txtOutrosRendimentosNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtOutrosRendimentosNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub

End Class

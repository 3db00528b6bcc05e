' Computes the holiday (Ferias) and Christmas (Natal) subsidy bases and their retroactive amounts
' from values typed into text boxes, recalculating whenever Enter is pressed in an input box. Each
' Enter handler chooses the Ferias side (True) or the Natal side (False) and, for retroactive
' fields, whether days or twelfths were entered. It then calls a shared routine that reads the
' box, zeroes the other unit's box and writes a rounded result back. Text that is not numeric
' counts as 0. The subsidy base depends on anoVencimento and mesVencimento, and the retroactive
' totals depend on PVencBase, so these must be set before any Enter key is handled.
Partial Public Class JSubsidioFerias_Natal_AposSet2015
    Inherits InovarMais.Core.Web.FormBase

#Region " Objectos globais do programador "

#End Region ' Objectos globais do programador

    ''' <summary>
    ''' Handler signature passing a pair of totals, one obligatory and one optional; the next
    ''' delegate has the same shape without the R suffix.
    ''' </summary>
    Public Delegate Sub AlteracoesObrigatoriasFacultativasREventHandler(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasEventHandler(ByVal TotalObrigatorias As Double, ByVal TotalFacultativas As Double)

    ''' <summary>
    ''' Handler signature carrying the holiday total plus a flag and an amount for its retroactive
    ''' part; the Natal delegate below mirrors it.
    ''' </summary>
    Public Delegate Sub AlterouDadosFeriasEventHandler(ByVal TotalFerias As Double, ByVal TemRetroactivoFerias As Boolean, ByVal TotalRetroactivoFerias As Double)
    Public Delegate Sub AlterouDadosNatalEventHandler(ByVal TotalNatal As Double, ByVal TemRetroactivoNatal As Boolean, ByVal TotalRetroactivoNatal As Double)

#Region "Procedimentos e Funções"

    ''' <summary>
    ''' Reads the chosen side's base salary box and passes it, with 0 as the second argument and the
    ''' form's year and month, to sUtilVenc.CalculaValorSFN_ComDesconto. It writes the result into
    ''' the matching subsidy base box.
    ''' </summary>
    Private Sub CalculaSubBase(ByVal Ferias As Boolean) ' True: Ferias False: Natal
        Dim VencBase As Double = 0
        Dim SubBase As Double

        If Ferias Then
            ' Empty or non-numeric text leaves VencBase at 0, and the service is still called with
            ' that 0.
            If IsNumeric(txtVencBaseFerias.Text) Then VencBase = CDbl(txtVencBaseFerias.Text)

            SubBase = sUtilVenc.CalculaValorSFN_ComDesconto(VencBase, 0, anoVencimento, mesVencimento, Nothing)

            ' The Double is converted implicitly to text using the current culture's number
            ' format.
            txtSubBaseFerias.Text = SubBase
        Else
            If IsNumeric(txtVencBaseNatal.Text) Then VencBase = CDbl(txtVencBaseNatal.Text)
            SubBase = sUtilVenc.CalculaValorSFN_ComDesconto(VencBase, 0, anoVencimento, mesVencimento, Nothing)

            txtSubBaseNatal.Text = SubBase
        End If
    End Sub

    ''' <summary>
    ''' Days and twelfths are exclusive inputs. The unit not being edited is reset to "0", so the
    ''' total shown always matches the single box that was read. For example, PVencBase 900 with 3
    ''' twelfths gives 900/12*3 = 225.00, and with 10 days gives 900/30*10 = 300.00.
    ''' </summary>
    Private Sub CalculaRetroactivoCorrenteAno(ByVal Ferias As Boolean, ByVal Dias As Boolean) ' True: Ferias; False: Natal    ; True: Dias; False: Duodecimos
        Dim NumDias As Double = 0
        Dim NumDuodecimos As Double = 0
        Dim Retroactivo As Double = 0

        If Dias Then
            If Ferias Then
                If IsNumeric(txtNumDias_CorrenteAno_F.Text) Then NumDias = CDbl(txtNumDias_CorrenteAno_F.Text)
                ' Only NumDias is read on this path, so NumDuodecimos stays 0 either way. Zeroing
                ' the box keeps the screen consistent with the total.
                txtNumDuodecimos_CorrenteAno_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_CorrenteAno_N.Text) Then NumDias = CDbl(txtNumDias_CorrenteAno_N.Text)
                txtNumDuodecimos_CorrenteAno_N.Text = "0"
            End If
        Else
            If Ferias Then
                txtNumDias_CorrenteAno_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_F.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_F.Text)
            Else
                txtNumDias_CorrenteAno_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_CorrenteAno_N.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_CorrenteAno_N.Text)
            End If
        End If

        ' A month counts as 30 days, and the sum is rounded to 2 decimals. For example, PVencBase
        ' 1000 with 7 days gives 233.333..., which is stored as 233.33.
        Retroactivo = InovarServices.GLOBAL_.UtilService.Arredonda((PVencBase / 12 * NumDuodecimos + PVencBase / 30 * NumDias), 2)

        If Ferias Then
            txtValorTotal_CorrenteAno_F.Text = Retroactivo
        Else
            txtValorTotal_CorrenteAno_N.Text = Retroactivo
        End If

    End Sub

    ''' <summary>
    ''' Same logic and formula as the current-year routine, but it works on the AnosAnteriores
    ''' boxes. A change to the rule must be made in both routines.
    ''' </summary>
    Private Sub CalculaRetroactivoAnosAnteriores(ByVal Ferias As Boolean, ByVal Dias As Boolean) ' True: Ferias; False: Natal    ; True: Dias; False: Duodecimos
        Dim NumDias As Double = 0
        Dim NumDuodecimos As Double = 0
        Dim Retroactivo As Double = 0

        If Dias Then
            If Ferias Then
                If IsNumeric(txtNumDias_AnosAnteriores_F.Text) Then NumDias = CDbl(txtNumDias_AnosAnteriores_F.Text)
                txtNumDuodecimos_AnosAnteriores_F.Text = "0"
            Else
                If IsNumeric(txtNumDias_AnosAnteriores_N.Text) Then NumDias = CDbl(txtNumDias_AnosAnteriores_N.Text)
                txtNumDuodecimos_AnosAnteriores_N.Text = "0"
            End If
        Else
            If Ferias Then
                txtNumDias_AnosAnteriores_F.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_F.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_F.Text)
            Else
                txtNumDias_AnosAnteriores_N.Text = "0"
                If IsNumeric(txtNumDuodecimos_AnosAnteriores_N.Text) Then NumDuodecimos = CDbl(txtNumDuodecimos_AnosAnteriores_N.Text)
            End If
        End If

        ' Uses the same PVencBase as the current-year calculation, so both periods are priced on
        ' one monthly base.
        Retroactivo = InovarServices.GLOBAL_.UtilService.Arredonda((PVencBase / 12 * NumDuodecimos + PVencBase / 30 * NumDias), 2)

        If Ferias Then
            txtValorTotal_AnosAnteriores_F.Text = Retroactivo
        Else
            txtValorTotal_AnosAnteriores_N.Text = Retroactivo
        End If

    End Sub

#End Region

#Region " Atalhos do Teclas "
    ' --------------------------------------------------
    ' Trata as teclas de Atalho
    ' --------------------------------------------------

    ' HimperaGUI
    ' **********
    Private Sub txtNumDias_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_F.EnterKeyDown
        ' Enter in a days box recalculates the discounted total; True selects the Ferias side, as
        ' in every handler here.
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_N.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    Private Sub txtNumDias_CorrenteAno_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_F.EnterKeyDown
        ' The first flag selects Ferias or Natal and the second selects days (True) or twelfths
        ' (False). This handler passes Ferias with days.
        CalculaRetroactivoCorrenteAno(True, True)
    End Sub

    Private Sub txtNumDias_CorrenteAno_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, True)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_F_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, False)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_N_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, False)
    End Sub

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

    Private Sub txtVencBaseFerias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseFerias.EnterKeyDown
        ' CalculaSubBase runs first so the subsidy base box already holds the new value when the
        ' total is recomputed.
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtVencBaseNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal.EnterKeyDown
        CalculaSubBase(False)
        CalculaValorTotalComDesconto(False)
    End Sub

    Private Sub txtSubBaseNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal.EnterKeyDown
        ' Editing the subsidy base directly skips CalculaSubBase, so a typed value is kept rather
        ' than overwritten from the base salary.
        CalculaValorTotalComDesconto(False)
    End Sub

    Private Sub txtSubBaseFerias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseFerias.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtVencBaseNatal2013_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal2013.EnterKeyDown
        ' The string argument tells CalculaValorNatalDuodecimos which input changed: "VB" here,
        ' "T" for the reduction rate and "" for the second subsidy base box.
        CalculaValorNatalDuodecimos("VB")
    End Sub

    Private Sub txtTaxaReducaoNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTaxaReducaoNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("T")
    End Sub

    Private Sub txtSubBaseNatal2_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal2.EnterKeyDown
        CalculaValorNatalDuodecimos("")
    End Sub

    Private Sub txtOutrosRendimentosNatal_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtOutrosRendimentosNatal.EnterKeyDown
        ' The other income box sends the same "VB" code as the base salary box, so both follow the
        ' same recalculation path.
        CalculaValorNatalDuodecimos("VB")
    End Sub

#End Region

End Class

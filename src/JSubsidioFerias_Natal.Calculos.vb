' Computes holiday (Ferias) and Christmas (Natal) subsidy amounts for the form, reading the inputs
' from text boxes and writing each result back into a total text box. Pressing Enter in an input
' box runs the matching calculation. For the base-salary boxes, CalculaSubBase first derives the
' subsidy base, and CalculaValorTotalComDesconto then reads that base, so the two must run in that
' order. Retroactive amounts for the current and earlier years come from PVencBase and either a
' day count or a twelfths count, never both. Any non-numeric input is read as 0.
Imports System.Data.SqlClient
Imports InovarDal.DALHelper
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms.Util
Imports Pessoal.InovarServices.DevExpress
Imports InovarServices.Pessoal
Imports InovarServices.PeriodoTempo
Imports InovarServices.Geral
Imports InovarServices.GLOBAL_

Partial Public Class JSubsidioFerias_Natal
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Delegate signatures for reporting holiday and Christmas totals, whether a retroactive amount
    ''' exists, and the mandatory/optional totals, both plain and with the R suffix.
    ''' </summary>
    Public Delegate Sub AlterouDadosFeriasEventHandler(ByVal TotalFerias As Double, ByVal TemRetroactivoFerias As Boolean, ByVal TotalRetroactivoFerias As Double)
    Public Delegate Sub AlterouDadosNatalEventHandler(ByVal TotalNatal As Double, ByVal TemRetroactivoNatal As Boolean, ByVal TotalRetroactivoNatal As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasEventHandler(ByVal TotalObrigatorias As Double, ByVal TotalFacultativas As Double)
    Public Delegate Sub AlteracoesObrigatoriasFacultativasREventHandler(ByVal TotalObrigatoriasR As Double, ByVal TotalFacultativasR As Double)

    ''' <summary>
    ''' Ferias selects the holiday fields and rules; otherwise the Christmas fields are used, with a
    ''' plain pro-rata over 365 days.
    ''' </summary>
    Private Sub CalculaValorTotalComDesconto(ByVal Ferias As Boolean)
        Dim vNumDias As Double = 0
        Dim vBase As Double = 0
        Dim vSubSidio As Double = 0
        If Ferias Then
            ' A blank or non-numeric box leaves the value at 0, which makes the subsidy 0 instead
            ' of raising an error.
            If IsNumeric(Me.txtNumDias_F2.Text) Then vNumDias = CDbl(Me.txtNumDias_F2.Text)
            If IsNumeric(Me.txtSubBaseFerias2.Text) Then vBase = CDbl(Me.txtSubBaseFerias2.Text)
            ' The working-day count is 22 from 2014 onward and 25 before that.
            Dim numDiasUteis As Integer = 25
            If Me._anoVencimento >= 2014 Then
                numDiasUteis = 22
            End If
            ' Daily rate over a 30-day month, rounded to cents; for example, a base of 1000 gives
            ' 33.33.
            Dim VBaseFeriasADiasUteis As Double = UtilService.Arredonda(vBase / 30, 2)
            ' Rounds the entitled days up. For example, 180 days at 22 working days gives
            ' 180*22/365 = 10.85, which becomes 11. Math.Ceiling returns a Double, so it is
            ' implicitly converted to Integer here.
            Dim nrDiasFerias As Integer = Math.Ceiling(vNumDias * numDiasUteis / 365)
            ' Caps the entitlement at 22 days whatever the day count and year.
            If nrDiasFerias > 22 Then
                nrDiasFerias = 22
            End If

            PreenchelbVencBaseFerias()

            ' The formula depends on the year and month: earlier years and January to August 2014
            ' pro-rate the base over 365 days, while September 2014 onward uses the working-day
            ' formula.
            Select Case Me.anoVencimento
                Case Is < 2014
                    ' For example, a base of 1000 and 180 days gives 1000/365*180 = 493.15.
                    vSubSidio = UtilService.Arredonda((vBase / 365) * vNumDias, 2)
                Case 2014
                    Select Case Me.mesVencimento
                        Case 1, 2, 3, 4, 5, 6, 7, 8
                            vSubSidio = UtilService.Arredonda((vBase / 365) * vNumDias, 2)
                        Case Else
                            ' For example, 33.33 * 1.365 * 11 days comes to about 500.45.
                            vSubSidio = UtilService.Arredonda(VBaseFeriasADiasUteis * 1.365 * nrDiasFerias, 2)
                    End Select
                Case Is > 2014
                    vSubSidio = UtilService.Arredonda(VBaseFeriasADiasUteis * 1.365 * nrDiasFerias, 2)
                    ' The cap at _PVencBase applies only to years after 2014; the September to
                    ' December 2014 branch is not capped.
                    If vSubSidio > Me._PVencBase Then vSubSidio = Me._PVencBase
            End Select

        Else
            If IsNumeric(Me.txtNumDias_N.Text) Then vNumDias = CDbl(Me.txtNumDias_N.Text)
            If IsNumeric(Me.txtSubBaseNatal.Text) Then vBase = CDbl(Me.txtSubBaseNatal.Text)
            vSubSidio = UtilService.Arredonda((vBase / 365) * vNumDias, 2)
        End If

        If Ferias Then
            ' The Double is implicitly converted to text using the current culture's number
            ' format.
            Me.txtTotal_F2.Text = vSubSidio
        Else
            Me.txtTotal_N.Text = vSubSidio
        End If
    End Sub
    ''' <summary>
    ''' Derives the subsidy base from the base-salary box and overwrites the matching sub-base box,
    ''' which CalculaValorTotalComDesconto reads next.
    ''' </summary>
    Private Sub CalculaSubBase(Ferias As Boolean)
        Dim Venc As Double = 0
        If Ferias Then
            If IsNumeric(Me.txtVencBaseFerias.Text) Then Venc = CDbl(Me.txtVencBaseFerias.Text)
            Me.txtSubBaseFerias2.Text = Me.sUtilVenc.CalculaValorSFN_ComDesconto(Venc, 0, anoVencimento, _mesVencimento, Nothing)
        Else
            If IsNumeric(Me.txtVencBaseNatal.Text) Then Venc = CDbl(Me.txtVencBaseNatal.Text)
            Me.txtSubBaseNatal.Text = Me.sUtilVenc.CalculaValorSFN_ComDesconto(Venc, 0, anoVencimento, _mesVencimento, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Dias chooses whether the day count or the twelfths count drives the value. The unused count
    ''' box is reset to "0" so that only one input contributes.
    ''' </summary>
    Private Sub CalculaRetroactivoCorrenteAno(ByVal Ferias As Boolean, ByVal Dias As Boolean)

        Dim vNr As Double = 0
        Dim vNrSal As Double = 0
        Dim vSub As Double = 0
        If Dias Then
            If Ferias Then
                If IsNumeric(Me.txtNumDias_CorrenteAno_F.Text) Then vNr = CDbl(Me.txtNumDias_CorrenteAno_F.Text)
                Me.txtNumDuodecimos_CorrenteAno_F.Text = "0"
            Else
                If IsNumeric(Me.txtNumDias_CorrenteAno_N.Text) Then vNr = CDbl(Me.txtNumDias_CorrenteAno_N.Text)
                Me.txtNumDuodecimos_CorrenteAno_N.Text = "0"
            End If
        Else
            If Ferias Then
                Me.txtNumDias_CorrenteAno_F.Text = "0"
                If IsNumeric(Me.txtNumDuodecimos_CorrenteAno_F.Text) Then vNrSal = CDbl(Me.txtNumDuodecimos_CorrenteAno_F.Text)
            Else
                Me.txtNumDias_CorrenteAno_N.Text = "0"
                If IsNumeric(Me.txtNumDuodecimos_CorrenteAno_N.Text) Then vNrSal = CDbl(Me.txtNumDuodecimos_CorrenteAno_N.Text)
            End If
        End If

        ' One twelfth of PVencBase per twelfth plus one thirtieth per day, and one of the two
        ' terms is always 0. For example, with PVencBase 1200, 3 twelfths give 300 and 10 days
        ' give 400.
        vSub = UtilService.Arredonda((Me.PVencBase / 12) * vNrSal + (Me.PVencBase / 30) * vNr, 2)

        If Ferias Then
            Me.txtValorTotal_CorrenteAno_F.Text = vSub
        Else
            Me.txtValorTotal_CorrenteAno_N.Text = vSub
        End If

    End Sub
    ''' <summary>
    ''' Same logic as CalculaRetroactivoCorrenteAno, applied to the earlier-years boxes and totals.
    ''' </summary>
    Private Sub CalculaRetroactivoAnosAnteriores(ByVal Ferias As Boolean, ByVal Dias As Boolean)

        Dim vNr As Double = 0
        Dim vNrSal As Double = 0
        Dim vSub As Double = 0
        If Dias Then
            If Ferias Then
                If IsNumeric(Me.txtNumDias_AnosAnteriores_F.Text) Then vNr = CDbl(Me.txtNumDias_AnosAnteriores_F.Text)
                Me.txtNumDuodecimos_AnosAnteriores_F.Text = "0"
            Else
                If IsNumeric(Me.txtNumDias_AnosAnteriores_N.Text) Then vNr = CDbl(Me.txtNumDias_AnosAnteriores_N.Text)
                Me.txtNumDuodecimos_AnosAnteriores_N.Text = "0"
            End If
        Else
            If Ferias Then
                Me.txtNumDias_AnosAnteriores_F.Text = "0"
                If IsNumeric(Me.txtNumDuodecimos_AnosAnteriores_F.Text) Then vNrSal = CDbl(Me.txtNumDuodecimos_AnosAnteriores_F.Text)
            Else
                Me.txtNumDias_AnosAnteriores_N.Text = "0"
                If IsNumeric(Me.txtNumDuodecimos_AnosAnteriores_N.Text) Then vNrSal = CDbl(Me.txtNumDuodecimos_AnosAnteriores_N.Text)
            End If
        End If

        ' Uses the same PVencBase-based formula as the current-year calculation, so both
        ' retroactive totals share the same rates.
        vSub = UtilService.Arredonda((Me.PVencBase / 12) * vNrSal + (Me.PVencBase / 30) * vNr, 2)

        If Ferias Then
            Me.txtValorTotal_AnosAnteriores_F.Text = vSub
        Else
            Me.txtValorTotal_AnosAnteriores_N.Text = vSub
        End If

    End Sub


    ''' <summary>
    ''' Recomputes the holiday total like the txtNumDias_F2 handler, but carries no Handles clause.
    ''' </summary>
    Private Sub txtNumDias_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs)
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_F2_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_F2.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    Private Sub txtNumDias_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_N.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub

    ''' <summary>
    ''' The day-count handlers pass Dias=True, which zeroes the twelfths box for the same period.
    ''' </summary>
    Private Sub txtNumDias_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, True)
    End Sub

    Private Sub txtNumDias_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, True)
    End Sub

    ''' <summary>
    ''' The twelfths handlers pass Dias=False, which zeroes the day box for the same period.
    ''' </summary>
    Private Sub txtNumDuodecimos_CorrenteAno_F_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_F.EnterKeyDown
        CalculaRetroactivoCorrenteAno(True, False)
    End Sub

    Private Sub txtNumDuodecimos_CorrenteAno_N_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDuodecimos_CorrenteAno_N.EnterKeyDown
        CalculaRetroactivoCorrenteAno(False, False)
    End Sub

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
    ''' Recalculates the base before the total, because the total reads txtSubBaseFerias2, which
    ''' CalculaSubBase has just filled.
    ''' </summary>
    Private Sub txtVencBaseFerias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseFerias.EnterKeyDown
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub
    Private Sub txtVencBaseFerias2_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs)
        CalculaSubBase(True)
        CalculaValorTotalComDesconto(True)
    End Sub
    Private Sub txtVencBaseNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal.EnterKeyDown
        CalculaSubBase(False)
        CalculaValorTotalComDesconto(False)
    End Sub
    ''' <summary>
    ''' Editing the Christmas sub-base directly skips CalculaSubBase, so the typed base is used as
    ''' entered.
    ''' </summary>
    Private Sub txtSubBaseNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal.EnterKeyDown
        CalculaValorTotalComDesconto(False)
    End Sub
    Private Sub txtSubBaseFerias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs)
        CalculaValorTotalComDesconto(True)
    End Sub
    Private Sub txtSubBaseFerias2_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseFerias2.EnterKeyDown
        CalculaValorTotalComDesconto(True)
    End Sub

    ''' <summary>
    ''' The Christmas twelfths calculation takes a mode string: "VB" from the base-salary and
    ''' other-income boxes, "T" from the reduction-rate box, and an empty string from the second
    ''' sub-base box.
    ''' </summary>
    Private Sub txtVencBaseNatal2013_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencBaseNatal2013.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub

    Private Sub txtTaxaReducaoNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTaxaReducaoNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("T")
    End Sub

    Private Sub txtSubBaseNatal2_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtSubBaseNatal2.EnterKeyDown
        CalculaValorNatalDuodecimos("")
    End Sub

    Private Sub txtOutrosRendimentosNatal_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtOutrosRendimentosNatal.EnterKeyDown
        CalculaValorNatalDuodecimos("VB")
    End Sub


End Class

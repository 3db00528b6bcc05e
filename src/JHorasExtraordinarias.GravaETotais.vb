' Edits the overtime pay held in DTOVencHoras. Each row's total is hours times a coefficient times
' an hourly rate, and the row recalculates into its total box when its hours box gets Enter or
' loses focus. CmdGravar_Click copies every numeric box into DTOVencHoras, sums the current and
' retroactive totals, closes the form and reports both sums through AlterouDados. The retroactive
' button opens JHorasExtraRetroativos over the same DTOVencHoras and hourly rates, and its reply
' overwrites the fixed-value boxes of both sets. The sums are read only from total fields at save
' time, so they hold whatever the last recalculation or typed entry left there.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_

Partial Public Class JHorasExtraordinarias
    Inherits InovarMais.Core.Web.FormBase


#Region "Events"

    ''' <summary>
    ''' Signature of the data-changed notification: the current total, whether a retroactive amount
    ''' exists, the retroactive total, then two multi-currency amounts, which CmdGravar_Click always
    ''' sends as 0.
    ''' </summary>
    Public Delegate Sub AlterouDadosEventHandler(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)

#End Region

#Region "Propriedades e Variáveis"

#End Region

#Region "Controlos"

    ''' <summary>
    ''' Order matters here: the boxes are first copied into DTOVencHoras, and the sums are then
    ''' taken from DTOVencHoras. The sums therefore reflect the boxes just copied, plus any field
    ''' left unchanged by a failed IsNumeric check.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click


        ' All three locals are assigned below before the event is raised, so these starting values
        ' never reach listeners.
        Dim ValorAbono As Double = 0
        Dim TemRetroativo As Boolean = False
        Dim ValorRetroativo As Double = 0

        ' Each box is copied only when IsNumeric accepts its text. Empty or non-numeric input
        ' leaves the DTOVencHoras field at its earlier value rather than clearing it, so clearing
        ' a box does not remove its old amount from the sums.
        If IsNumeric(txtValorFixo.Text) = True Then
            DTOVencHoras.Valor_Fixo = txtValorFixo.Text
        End If
        If IsNumeric(txtCoeficiente1Hora_Diurno.Text) = True Then
            DTOVencHoras.Coef1_D = txtCoeficiente1Hora_Diurno.Text
        End If
        If IsNumeric(txtNumHoras_1Hora_Diurno.Text) = True Then
            DTOVencHoras.Hora1_D = txtNumHoras_1Hora_Diurno.Text
        End If
        If IsNumeric(txtValorTotal1Hora_Diurno.Text) = True Then
            DTOVencHoras.Valor1_D = txtValorTotal1Hora_Diurno.Text
        End If
        If IsNumeric(txtCoeficiente2Hora_Diurno.Text) = True Then
            DTOVencHoras.Coef2_D = txtCoeficiente2Hora_Diurno.Text
        End If
        If IsNumeric(txtNumHoras_2Hora_Diurno.Text) = True Then
            DTOVencHoras.Hora2_D = txtNumHoras_2Hora_Diurno.Text
        End If
        If IsNumeric(txtValorTotal2Hora_Diurno.Text) = True Then
            DTOVencHoras.Valor2_D = txtValorTotal2Hora_Diurno.Text
        End If
        If IsNumeric(txtCoeficiente1Hora_Nocturno.Text) = True Then
            DTOVencHoras.Coef1_N = txtCoeficiente1Hora_Nocturno.Text
        End If
        If IsNumeric(txtNumHoras_1Hora_Nocturno.Text) = True Then
            DTOVencHoras.Hora1_N = txtNumHoras_1Hora_Nocturno.Text
        End If
        If IsNumeric(txtValorTotal1Hora_Nocturno.Text) = True Then
            DTOVencHoras.Valor1_N = txtValorTotal1Hora_Nocturno.Text
        End If
        If IsNumeric(txtCoeficiente2Hora_Nocturno.Text) = True Then
            DTOVencHoras.Coef2_N = txtCoeficiente2Hora_Nocturno.Text
        End If
        If IsNumeric(txtNumHoras_2Hora_Nocturno.Text) = True Then
            DTOVencHoras.Hora2_N = txtNumHoras_2Hora_Nocturno.Text
        End If
        If IsNumeric(txtValorTotal2Hora_Nocturno.Text) = True Then
            DTOVencHoras.Valor2_N = txtValorTotal2Hora_Nocturno.Text
        End If
        ' The _L boxes are the rows priced at ValorHoraL (their CalculaTotais calls pass True).
        ' They are stored in underscore-prefixed DTO members and summed together with the regular
        ' rows.
        If IsNumeric(txtHoras1D_L.Text) = True Then
            DTOVencHoras._Horas1DL = txtHoras1D_L.Text
        End If
        If IsNumeric(txtValor1D_L.Text) = True Then
            DTOVencHoras._Valor1DL = txtValor1D_L.Text
        End If
        If IsNumeric(txtHoras2D_L.Text) = True Then
            DTOVencHoras._Horas2DL = txtHoras2D_L.Text
        End If
        If IsNumeric(txtValor2D_L.Text) = True Then
            DTOVencHoras._Valor2DL = txtValor2D_L.Text
        End If
        If IsNumeric(txtHoras1N_L.Text) = True Then
            DTOVencHoras._Horas1NL = txtHoras1N_L.Text
        End If
        If IsNumeric(txtValor1N_L.Text) = True Then
            DTOVencHoras._Valor1NL = txtValor1N_L.Text
        End If
        If IsNumeric(txtHoras2N_L.Text) = True Then
            DTOVencHoras._Horas2NL = txtHoras2N_L.Text
        End If
        If IsNumeric(txtValor2N_L.Text) = True Then
            DTOVencHoras._Valor2NL = txtValor2N_L.Text
        End If


        ' The retroactive set follows the same copy rule. Its controls and DTO fields end in R and
        ' mirror the current set field for field.
        If IsNumeric(txtValorFixoR.Text) = True Then
            DTOVencHoras.Valor_FixoR = txtValorFixoR.Text
        End If
        If IsNumeric(txtCoeficiente1Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Coef1_DR = txtCoeficiente1Hora_DiurnoR.Text
        End If
        If IsNumeric(txtNumHoras_1Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Hora1_DR = txtNumHoras_1Hora_DiurnoR.Text
        End If
        If IsNumeric(txtValorTotal1Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Valor1_DR = txtValorTotal1Hora_DiurnoR.Text
        End If
        If IsNumeric(txtCoeficiente2Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Coef2_DR = txtCoeficiente2Hora_DiurnoR.Text
        End If
        If IsNumeric(txtNumHoras_2Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Hora2_DR = txtNumHoras_2Hora_DiurnoR.Text
        End If
        If IsNumeric(txtValorTotal2Hora_DiurnoR.Text) = True Then
            DTOVencHoras.Valor2_DR = txtValorTotal2Hora_DiurnoR.Text
        End If
        If IsNumeric(txtCoeficiente1Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Coef1_NR = txtCoeficiente1Hora_NocturnoR.Text
        End If
        If IsNumeric(txtNumHoras_1Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Hora1_NR = txtNumHoras_1Hora_NocturnoR.Text
        End If
        If IsNumeric(txtValorTotal1Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Valor1_NR = txtValorTotal1Hora_NocturnoR.Text
        End If
        If IsNumeric(txtCoeficiente2Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Coef2_NR = txtCoeficiente2Hora_NocturnoR.Text
        End If
        If IsNumeric(txtNumHoras_2Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Hora2_NR = txtNumHoras_2Hora_NocturnoR.Text
        End If
        If IsNumeric(txtValorTotal2Hora_NocturnoR.Text) = True Then
            DTOVencHoras.Valor2_NR = txtValorTotal2Hora_NocturnoR.Text
        End If
        If IsNumeric(txtHoras1D_LR.Text) = True Then
            DTOVencHoras._Horas1DLR = txtHoras1D_LR.Text
        End If
        If IsNumeric(txtValor1D_LR.Text) = True Then
            DTOVencHoras._Valor1DLR = txtValor1D_LR.Text
        End If
        If IsNumeric(txtHoras2D_LR.Text) = True Then
            DTOVencHoras._Horas2DLR = txtHoras2D_LR.Text
        End If
        If IsNumeric(txtValor2D_LR.Text) = True Then
            DTOVencHoras._Valor2DLR = txtValor2D_LR.Text
        End If
        If IsNumeric(txtHoras1N_LR.Text) = True Then
            DTOVencHoras._Horas1NLR = txtHoras1N_LR.Text
        End If
        If IsNumeric(txtValor1N_LR.Text) = True Then
            DTOVencHoras._Valor1NLR = txtValor1N_LR.Text
        End If
        If IsNumeric(txtHoras2N_LR.Text) = True Then
            DTOVencHoras._Horas2NLR = txtHoras2N_LR.Text
        End If
        If IsNumeric(txtValor2N_LR.Text) = True Then
            DTOVencHoras._Valor2NLR = txtValor2N_LR.Text
        End If

        ' The current total has nine terms: the fixed value plus four regular and four ValorHoraL
        ' row totals, passed to UtilService.Arredonda with 2. The coefficients and hours stored
        ' above are not used here, so a row whose total box was never recalculated contributes its
        ' old total.
        ValorAbono = UtilService.Arredonda((DTOVencHoras.Valor_Fixo + DTOVencHoras.Valor1_D + DTOVencHoras.Valor2_D + DTOVencHoras.Valor1_N + DTOVencHoras.Valor2_N + DTOVencHoras._Valor1DL + DTOVencHoras._Valor2DL + DTOVencHoras._Valor1NL + DTOVencHoras._Valor2NL), 2)

        ' The retroactive total uses the same nine terms, taken from the R fields.
        ValorRetroativo = UtilService.Arredonda((DTOVencHoras.Valor_FixoR + DTOVencHoras.Valor1_DR + DTOVencHoras.Valor2_DR + DTOVencHoras.Valor1_NR + DTOVencHoras.Valor2_NR + DTOVencHoras._Valor1DLR + DTOVencHoras._Valor2DLR + DTOVencHoras._Valor1NLR + DTOVencHoras._Valor2NLR), 2)
        ' The flag follows the rounded sum, so any non-zero result, including a negative one,
        ' marks a retroactive amount. For example, retroactive rows of 30 and -30 sum to 0 and
        ' give False.
        If ValorRetroativo = 0 Then
            TemRetroativo = False
        Else
            TemRetroativo = True
        End If

        ' The form is closed and disposed before the event fires. The event arguments are locals
        ' computed above, not control values, so disposal does not change them.
        Me.Close()
        Me.Dispose()

        ' The last two arguments, the multi-currency amounts, are passed as 0 on this path.
        RaiseEvent AlterouDados(ValorAbono, TemRetroativo, ValorRetroativo, 0, 0)


    End Sub

    ''' <summary>
    ''' Writes rate × coefficient × hours into CampoTotal, using ValorHoraL when HorasLetivas is
    ''' True and ValorHoraNL otherwise. Example: with ValorHoraNL 10, coefficient 1.5 and hours 4,
    ''' the total box shows 60.
    ''' </summary>
    Private Sub CalculaTotais(ByVal CampoTotal As TextBox, ByVal CampoCoef As TextBox, ByVal CampoHoras As TextBox, ByVal HorasLetivas As Boolean)

        Dim Coeficiente As Double = 0
        Dim Horas As Double = 0

        ' A non-numeric coefficient or hours value counts as 0, so a blank hours box sets the row
        ' total to 0 rather than leaving it as it was.
        If IsNumeric(CampoCoef.Text) = True Then
            Coeficiente = CampoCoef.Text
        End If

        If IsNumeric(CampoHoras.Text) = True Then
            Horas = CampoHoras.Text
        End If

        ' The product is passed to UtilService.Arredonda with 2 before it is written back as text.
        ' CmdGravar_Click later reads that text as the row's value.
        If HorasLetivas = True Then
            CampoTotal.Text = UtilService.Arredonda(ValorHoraL * Coeficiente * Horas, 2)
        Else
            CampoTotal.Text = UtilService.Arredonda(ValorHoraNL * Coeficiente * Horas, 2)
        End If

    End Sub


    ''' <summary>
    ''' Each hours box recalculates its row on Enter and again on LostFocus, and repeated runs give
    ''' the same result. Only the hours boxes are wired, so editing a coefficient alone leaves the
    ''' row total stale until its hours box fires.
    ''' </summary>
    Private Sub txtNumHoras_1Hora_Diurno_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_1Hora_Diurno.EnterKeyDown

        CalculaTotais(txtValorTotal1Hora_Diurno, txtCoeficiente1Hora_Diurno, txtNumHoras_1Hora_Diurno, False)

    End Sub

    Private Sub txtNumHoras_1Hora_DiurnoR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_1Hora_DiurnoR.EnterKeyDown

        CalculaTotais(txtValorTotal1Hora_DiurnoR, txtCoeficiente1Hora_DiurnoR, txtNumHoras_1Hora_DiurnoR, False)

    End Sub

    Private Sub txtNumHoras_1Hora_Nocturno_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_1Hora_Nocturno.EnterKeyDown

        CalculaTotais(txtValorTotal1Hora_Nocturno, txtCoeficiente1Hora_Nocturno, txtNumHoras_1Hora_Nocturno, False)

    End Sub

    Private Sub txtNumHoras_1Hora_NocturnoR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_1Hora_NocturnoR.EnterKeyDown

        CalculaTotais(txtValorTotal1Hora_NocturnoR, txtCoeficiente1Hora_NocturnoR, txtNumHoras_1Hora_NocturnoR, False)

    End Sub

    Private Sub txtNumHoras_2Hora_Diurno_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_2Hora_Diurno.EnterKeyDown

        CalculaTotais(txtValorTotal2Hora_Diurno, txtCoeficiente2Hora_Diurno, txtNumHoras_2Hora_Diurno, False)

    End Sub

    Private Sub txtNumHoras_2Hora_DiurnoR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_2Hora_DiurnoR.EnterKeyDown

        CalculaTotais(txtValorTotal2Hora_DiurnoR, txtCoeficiente2Hora_DiurnoR, txtNumHoras_2Hora_DiurnoR, False)

    End Sub

    Private Sub txtNumHoras_2Hora_Nocturno_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_2Hora_Nocturno.EnterKeyDown

        CalculaTotais(txtValorTotal2Hora_Nocturno, txtCoeficiente2Hora_Nocturno, txtNumHoras_2Hora_Nocturno, False)

    End Sub

    Private Sub txtNumHoras_2Hora_NocturnoR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumHoras_2Hora_NocturnoR.EnterKeyDown

        CalculaTotais(txtValorTotal2Hora_NocturnoR, txtCoeficiente2Hora_NocturnoR, txtNumHoras_2Hora_NocturnoR, False)

    End Sub

    ''' <summary>
    ''' LostFocus covers leaving the box without pressing Enter. The arguments match the Enter
    ''' handler of the same box.
    ''' </summary>
    Private Sub txtNumHoras_1Hora_Diurno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_1Hora_Diurno.LostFocus

        CalculaTotais(txtValorTotal1Hora_Diurno, txtCoeficiente1Hora_Diurno, txtNumHoras_1Hora_Diurno, False)

    End Sub

    Private Sub txtNumHoras_1Hora_DiurnoR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_1Hora_DiurnoR.LostFocus

        CalculaTotais(txtValorTotal1Hora_DiurnoR, txtCoeficiente1Hora_DiurnoR, txtNumHoras_1Hora_DiurnoR, False)

    End Sub

    Private Sub txtNumHoras_1Hora_Nocturno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_1Hora_Nocturno.LostFocus

        CalculaTotais(txtValorTotal1Hora_Nocturno, txtCoeficiente1Hora_Nocturno, txtNumHoras_1Hora_Nocturno, False)

    End Sub

    Private Sub txtNumHoras_1Hora_NocturnoR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_1Hora_NocturnoR.LostFocus

        CalculaTotais(txtValorTotal1Hora_NocturnoR, txtCoeficiente1Hora_NocturnoR, txtNumHoras_1Hora_NocturnoR, False)

    End Sub

    Private Sub txtNumHoras_2Hora_Diurno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_2Hora_Diurno.LostFocus

        CalculaTotais(txtValorTotal2Hora_Diurno, txtCoeficiente2Hora_Diurno, txtNumHoras_2Hora_Diurno, False)

    End Sub

    Private Sub txtNumHoras_2Hora_DiurnoR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_2Hora_DiurnoR.LostFocus

        CalculaTotais(txtValorTotal2Hora_DiurnoR, txtCoeficiente2Hora_DiurnoR, txtNumHoras_2Hora_DiurnoR, False)

    End Sub

    Private Sub txtNumHoras_2Hora_Nocturno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_2Hora_Nocturno.LostFocus

        CalculaTotais(txtValorTotal2Hora_Nocturno, txtCoeficiente2Hora_Nocturno, txtNumHoras_2Hora_Nocturno, False)

    End Sub

    Private Sub txtNumHoras_2Hora_NocturnoR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumHoras_2Hora_NocturnoR.LostFocus

        CalculaTotais(txtValorTotal2Hora_NocturnoR, txtCoeficiente2Hora_NocturnoR, txtNumHoras_2Hora_NocturnoR, False)

    End Sub

    ''' <summary>
    ''' The ValorHoraL rows have no coefficient box of their own; each reuses the coefficient of the
    ''' matching regular row. For example, 1D_L reads txtCoeficiente1Hora_Diurno, so a change to
    ''' that coefficient affects both rows at their next recalculation.
    ''' </summary>
    Private Sub txtHoras1D_L_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras1D_L.EnterKeyDown

        CalculaTotais(txtValor1D_L, txtCoeficiente1Hora_Diurno, txtHoras1D_L, True)

    End Sub

    Private Sub txtHoras1D_LR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras1D_LR.EnterKeyDown

        CalculaTotais(txtValor1D_LR, txtCoeficiente1Hora_DiurnoR, txtHoras1D_LR, True)

    End Sub

    Private Sub txtHoras1N_L_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras1N_L.EnterKeyDown

        CalculaTotais(txtValor1N_L, txtCoeficiente1Hora_Nocturno, txtHoras1N_L, True)

    End Sub

    Private Sub txtHoras1N_Lr_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras1N_LR.EnterKeyDown

        CalculaTotais(txtValor1N_LR, txtCoeficiente1Hora_NocturnoR, txtHoras1N_LR, True)

    End Sub

    Private Sub txtHoras2D_L_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras2D_L.EnterKeyDown

        CalculaTotais(txtValor2D_L, txtCoeficiente2Hora_Diurno, txtHoras2D_L, True)

    End Sub

    Private Sub txtHoras2D_Lr_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras2D_LR.EnterKeyDown

        CalculaTotais(txtValor2D_LR, txtCoeficiente2Hora_DiurnoR, txtHoras2D_LR, True)

    End Sub

    Private Sub txtHoras2N_L_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras2N_L.EnterKeyDown

        CalculaTotais(txtValor2N_L, txtCoeficiente2Hora_Nocturno, txtHoras2N_L, True)

    End Sub

    Private Sub txtHoras2N_LR_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras2N_LR.EnterKeyDown

        CalculaTotais(txtValor2N_LR, txtCoeficiente2Hora_NocturnoR, txtHoras2N_LR, True)

    End Sub

    ''' <summary>
    ''' These are the LostFocus counterparts for the ValorHoraL rows, with the same total,
    ''' coefficient and hours boxes as their Enter handlers.
    ''' </summary>
    Private Sub txtHoras1D_L_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras1D_L.LostFocus

        CalculaTotais(txtValor1D_L, txtCoeficiente1Hora_Diurno, txtHoras1D_L, True)

    End Sub

    Private Sub txtHoras1D_LR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras1D_LR.LostFocus

        CalculaTotais(txtValor1D_LR, txtCoeficiente1Hora_DiurnoR, txtHoras1D_LR, True)

    End Sub

    Private Sub txtHoras1N_L_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras1N_L.LostFocus

        CalculaTotais(txtValor1N_L, txtCoeficiente1Hora_Nocturno, txtHoras1N_L, True)

    End Sub

    Private Sub txtHoras1N_Lr_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras1N_LR.LostFocus

        CalculaTotais(txtValor1N_LR, txtCoeficiente1Hora_NocturnoR, txtHoras1N_LR, True)

    End Sub

    Private Sub txtHoras2D_L_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras2D_L.LostFocus

        CalculaTotais(txtValor2D_L, txtCoeficiente2Hora_Diurno, txtHoras2D_L, True)

    End Sub

    Private Sub txtHoras2D_Lr_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras2D_LR.LostFocus

        CalculaTotais(txtValor2D_LR, txtCoeficiente2Hora_DiurnoR, txtHoras2D_LR, True)

    End Sub

    Private Sub txtHoras2N_L_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras2N_L.LostFocus

        CalculaTotais(txtValor2N_L, txtCoeficiente2Hora_Nocturno, txtHoras2N_L, True)

    End Sub

    Private Sub txtHoras2N_LR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoras2N_LR.LostFocus

        CalculaTotais(txtValor2N_LR, txtCoeficiente2Hora_NocturnoR, txtHoras2N_LR, True)

    End Sub


#End Region

#Region "Botões"

    ''' <summary>
    ''' Opens the retroactive editor over this form's DTOVencHoras instance and the same ValorHoraL
    ''' and ValorHoraNL rates used by CalculaTotais.
    ''' </summary>
    Private Sub btnRetroativos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetroativos.Click

        Dim frm As New JHorasExtraRetroativos
        ' The handler is attached before PopulateForm and ShowDialog, so an AlterouDados raised
        ' while the dialog runs reaches RetroativosAlterados.
        AddHandler frm.AlterouDados, AddressOf RetroativosAlterados
        frm.PopulateForm(DTOVencHoras, _FKPessoal, AnoCivil, _MesVenc, _VencimentoHorario, ValorHoraL, ValorHoraNL, _Bloqueada, PIndice, _HorarioCompleto, PHorario)
        frm.ShowDialog()

    End Sub

#End Region

#Region "Atualizações da Form"

    ''' <summary>
    ''' Applies the retroactive editor's result: the current-year amount becomes the current set's
    ''' fixed value, and the earlier-years amount becomes the R set's fixed value. Both the box and
    ''' the DTO field are written because CmdGravar_Click re-reads the boxes and would otherwise put
    ''' the old text back into the DTO. No totals are recalculated here; they are summed only at
    ''' save.
    ''' </summary>
    Private Sub RetroativosAlterados(ByVal ValorRetroativoCorrenteAno As Double, ByVal ValorRetroativoAnosAnteriores As Double)
        txtValorFixo.Text = ValorRetroativoCorrenteAno
        DTOVencHoras.Valor_Fixo = ValorRetroativoCorrenteAno
        txtValorFixoR.Text = ValorRetroativoAnosAnteriores
        DTOVencHoras.Valor_FixoR = ValorRetroativoAnosAnteriores
    End Sub


#End Region

End Class

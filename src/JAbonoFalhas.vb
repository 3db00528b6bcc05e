' A dialog for editing an absence allowance record. PopulateForm loads the school's daily rate for
' anoVenc, sets the input validators and copies the DTOVencFalhas values into the text boxes.
' Pressing Enter in the days box fills in the day total. Saving writes the numeric boxes back into
' the same DTO, closes the form and reports the totals through AlterouDados. Callers set anoVenc
' and DTOVencFalhas before PopulateForm, and may call BloqueiaDados to make the dialog read-only.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Partial Public Class JAbonoFalhas
    Inherits InovarMais.Core.Web.FormBase

#Region " VARIÁVEIS PRIVADAS "

    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService

#End Region


    ''' <summary>
    ''' Raised only by the save handler, which always passes 0 for the last two multi-currency
    ''' arguments.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)

#Region " PROPRIEDADES PUBLICAS "

    <System.ComponentModel.Browsable(False)> _
    Public Property DTOVencFalhas() As DTOVencAbonoFalhas

    <System.ComponentModel.Browsable(False)> _
    Public Property anoVenc() As Integer

    ''' <summary>
    ''' Stays 0 until PopulateForm runs, so pressing Enter in the days box before that gives a total
    ''' of 0.
    ''' </summary>
    Private ValorDiaAbono As Double = 0

#End Region

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        ValorDiaAbono = ServicoUtilVenc.DaValorDiaAbonoFalhas(UserHelper.IDDaEscola, Me.anoVenc)
        Me.lbValorDia.Text = "  x  " & Me.ValorDiaAbono & "  €   =  "

        Me.txtDiasAbono.Validator = Utils.PositiveInteger
        Me.txtValorTotalDias.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorRetroactivo.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtIRS.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorRetroactivoR.Validator = Utils.PositiveAndNegativeDecimal_V2


        ' Without a DTO the boxes stay empty.
        If Not Me.DTOVencFalhas Is Nothing Then
            Me.txtDiasAbono.Text = Me.DTOVencFalhas.Numero_DiasAbono
            Me.txtValorTotalDias.Text = Me.DTOVencFalhas.ValorTotal_Dias
            Me.txtValorRetroactivo.Text = Me.DTOVencFalhas.Valor_RetroactivoAno
            Me.txtIRS.Text = Me.DTOVencFalhas.IRS_Retroactivo
            Me.txtValorRetroactivoR.Text = Me.DTOVencFalhas.Valor_RetroactivoR
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Hiding the save button means a locked dialog never raises AlterouDados.
    ''' </summary>
    Public Sub BloqueiaDados()

        Me.txtDiasAbono.Enabled = False
        Me.txtValorTotalDias.Enabled = False
        Me.txtValorRetroactivo.Enabled = False
        Me.txtIRS.Enabled = False
        Me.txtValorRetroactivoR.Enabled = False
        Me.CmdGravar.Visible = False

    End Sub


    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim ValorTotal As Double = 0
        Dim TemRetroactivo As Boolean = False
        Dim ValorRetroativo As Double = 0


        ' Text that is not numeric leaves the DTO field at its previous value rather than setting
        ' it to zero.
        If IsNumeric(Me.txtDiasAbono.Text) Then
            Me.DTOVencFalhas.Numero_DiasAbono = CInt(Me.txtDiasAbono.Text)
        End If

        If IsNumeric(Me.txtValorTotalDias.Text) Then
            Me.DTOVencFalhas.ValorTotal_Dias = CDbl(Me.txtValorTotalDias.Text)
        End If

        If IsNumeric(Me.txtValorRetroactivo.Text) Then
            Me.DTOVencFalhas.Valor_RetroactivoAno = CDbl(Me.txtValorRetroactivo.Text)
        End If

        If IsNumeric(Me.txtIRS.Text) Then
            Me.DTOVencFalhas.IRS_Retroactivo = CDbl(Me.txtIRS.Text)
        End If

        If IsNumeric(Me.txtValorRetroactivoR.Text) Then
            Me.DTOVencFalhas.Valor_RetroactivoR = CDbl(Me.txtValorRetroactivoR.Text)
        End If

        ' The total sums the day amount and the yearly retroactive amount, for example 120.456 +
        ' 30 becomes 150.46.
        ValorTotal = UtilService.Arredonda(Me.DTOVencFalhas.ValorTotal_Dias + Me.DTOVencFalhas.Valor_RetroactivoAno, 2)
        ValorRetroativo = Me.DTOVencFalhas.Valor_RetroactivoR
        ' A retroactive value of zero or less counts as having no retroactive amount.
        TemRetroactivo = ValorRetroativo > 0

        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDados(ValorTotal, TemRetroactivo, ValorRetroativo, 0, 0)

    End Sub

    Private Sub txtDiasAbono_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtDiasAbono.EnterKeyDown

        Me.Cursor = Cursors.WaitCursor

        Dim NumDias As Integer = 0
        Dim Valor As Double

        ' Blank or non-numeric text leaves NumDias at 0, so the total becomes 0.
        If Trim(Me.txtDiasAbono.Text) <> "" AndAlso IsNumeric(Me.txtDiasAbono.Text) Then
            NumDias = CInt(Me.txtDiasAbono.Text)
        End If

        ' For example, 3 days at 12.5 gives 37.5; if the yearly maximum were 30, the total would
        ' be cut down to 30.
        Valor = UtilService.Arredonda(NumDias * Me.ValorDiaAbono, 2)

        Dim maxValor As Double = ServicoUtilVenc.GetMaxValorParaAbonoFalhas(Me.anoVenc)
        If Valor > maxValor Then
            Valor = maxValor
        End If

        ' Only the text box changes here; the DTO is updated when the save button is clicked.
        Me.txtValorTotalDias.Text = Valor

        Me.Cursor = Cursors.Default

    End Sub

End Class

' Lets the user edit a fixed allowance amount and a prior-years amount stored in DTOVencSimples,
' then reports them through AlterouDados. Callers set Nome_Abono and DTOVencSimples before
' PopulateForm copies the values into the text boxes, and BloqueiaDados can then make the form
' read-only. Saving writes the parsed text back to the DTO, closes the form and raises the event.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

Public Class JDiversos_Abonos
    Inherits InovarMais.Core.Web.FormBase

    Public Event AlterouDados(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)

    <System.ComponentModel.Browsable(False)> _
    Public Property Nome_Abono As String
    <System.ComponentModel.Browsable(False)> _
    Public Property DTOVencSimples As DTOVencAbonoSimples

    Public Sub PopulateForm(ByVal MostraAnosAnteriores As Boolean)

        Me.Cursor = Cursors.WaitCursor

        If (UserHelper.EscolaMultiMoeda) Then
            txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()
            txtValorR.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Else
            txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()
            txtValorR.Validator = Utils.PositiveAndNegativeDecimal_V2()
        End If

        Me.Text = Nome_Abono

        If Not DTOVencSimples Is Nothing Then
            txtValor.Text = DTOVencSimples.Valor_Fixo
            txtValorR.Text = DTOVencSimples.Valor_FixoR
        End If

        ' When hidden, txtValorR still holds the loaded value, and saving still reads it.
        lblAnosAnteriores.Visible = MostraAnosAnteriores
        txtValorR.Visible = MostraAnosAnteriores

        Me.Cursor = Cursors.Default
     
    End Sub

    Public Sub BloqueiaDados()
        txtValor.Enabled = False
        txtValorR.Enabled = False
        CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click


        Dim ValorAbono As Double = 0
        Dim TemRetroactivo As Boolean = False
        Dim ValorRetroativo As Double = 0

        ' Non-numeric text leaves the DTO value unchanged, so the loaded value is the one
        ' reported.
        If IsNumeric(txtValor.Text) Then
            DTOVencSimples.Valor_Fixo = CType(txtValor.Text, Double)
        End If

        If IsNumeric(txtValorR.Text) Then
            DTOVencSimples.Valor_FixoR = CType(txtValorR.Text, Double)
        End If

        ValorAbono = DTOVencSimples.Valor_Fixo
        ValorRetroativo = DTOVencSimples.Valor_FixoR
        ' Only a positive amount counts as retroactive: 0 or -5 gives False.
        TemRetroactivo = ValorRetroativo > 0

        Me.Close()
        Me.Dispose()

        ' Sent from local copies after the form is disposed, with both multi-currency amounts
        ' always 0.
        RaiseEvent AlterouDados(ValorAbono, TemRetroactivo, ValorRetroativo, 0, 0)
    End Sub

End Class

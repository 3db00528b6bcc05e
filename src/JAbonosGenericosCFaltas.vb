Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits a generic allowance of a salary (Angola schools): this year's value and that of earlier years.</summary>
Public Class JAbonosGenericosCFaltas
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' ValorAbono is this year's value alone, not added to earlier years'. TemRetroactivo is True
    ''' only when earlier years' value is above zero, and both multi-currency values are always 0.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double)

    Public Property Nome_Abono As String
    ''' <summary>
    ''' Nome_Abono and DTOVenc must be set before PopulateForm; Nome_Abono becomes the window title.
    ''' </summary>
    Public Property DTOVenc As DTOVencAbonoGenerico

    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents txtValorR As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' This uses the same layout as the cash-handling form with two rows: y ends at 66, so the
    ''' button sits at 70 and the form is 141 tall.
    ''' </summary>
    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValor = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValor) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor Anos Anteriores", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorR = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorR) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    ''' <summary>
    ''' Hiding the earlier-years box does not clear it: its value is still loaded, and Gravar saves
    ''' it again whenever its text is numeric.
    ''' </summary>
    Public Sub PopulateForm(ByVal MostraAnosAnteriores As Boolean, ByVal Docente As Boolean)
        Text = Nome_Abono
        txtValorR.Visible = MostraAnosAnteriores
        txtValor.Text = DTOVenc._ValorFixo
        txtValorR.Text = DTOVenc._ValorFixoR
    End Sub

    Public Sub BloqueiaDados()
        txtValor.Enabled = False
        txtValorR.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' Each box is checked on its own, so a cleared or non-numeric box keeps the object's
        ' previous value while the other is still saved.
        If IsNumeric(txtValor.Text) Then DTOVenc._ValorFixo = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        If IsNumeric(txtValorR.Text) Then DTOVenc._ValorFixoR = UtilService.Arredonda(CDbl(txtValorR.Text), 2)
        Close()
        ' The event is raised after the form is closed and disposed. For example, 75.25 this year
        ' with 0 for earlier years raises ValorAbono 75.25 and TemRetroactivo False.
        Dispose()
        RaiseEvent AlterouDados(DTOVenc._ValorFixo, DTOVenc._ValorFixoR > 0, DTOVenc._ValorFixoR, 0, 0)
    End Sub

End Class

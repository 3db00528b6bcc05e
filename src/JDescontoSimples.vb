Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the value of a salary deduction that has no editor of its own.</summary>
Public Class JDescontoSimples
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Carries the deduction's value after Gravar, whether or not it was changed.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorDesconto As Double)

    Public Property Nome_Desconto As String
    ''' <summary>
    ''' The deduction is edited in place, so the caller's object holds the new value after Gravar.
    ''' It must be set before PopulateForm, which reads it.
    ''' </summary>
    Public Property DTODescontoSimples As DTOVencimentoDesconto

    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor a Descontar", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValor = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValor) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        ' The height follows the rows. After the single row y is 38, so the button sits at 42 and
        ' the form is 113 high.
        Size = New Size(420, y + 75)
    End Sub

    Public Sub PopulateForm(ByVal PKPessoal As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal DTOVenc As DTOVencimento)
        ' The title comes from Nome_Desconto, so set that property before calling.
        Text = Nome_Desconto
        txtValor.Text = DTODescontoSimples.Valor_Desconto
    End Sub

    ''' <summary>
    ''' Read-only mode. With the box disabled and Gravar hidden, nothing can be written back to the
    ''' DTO.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtValor.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' The typed value goes through Arredonda with 2 before it replaces Valor_Desconto.
        If IsNumeric(txtValor.Text) Then DTODescontoSimples.Valor_Desconto = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        ' The form is closed and disposed before AlterouDados is raised. Handlers should take the
        ' value from the event or the DTO, not from this form's boxes.
        Close()
        Dispose()
        RaiseEvent AlterouDados(DTODescontoSimples.Valor_Desconto)
    End Sub

End Class

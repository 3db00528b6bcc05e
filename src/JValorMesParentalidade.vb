Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the parental-leave subsidy of one month.</summary>
Public Class JValorMesParentalidade
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Carries the month number and its value, read from the properties as they stand after saving.
    ''' </summary>
    Public Event AlterouDados(ByVal Mes As Integer, ByVal Valor As Double)

    ''' <summary>
    ''' NumeroMes, Nome_Mes and ValorMes are set by the caller before PopulateForm and read back by
    ''' CmdGravar_Click.
    ''' </summary>
    Public Property NumeroMes As Integer
    Public Property Nome_Mes As String
    Public Property ValorMes As Double

    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor do Mês", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValor = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValor) : y += 28
        ' With y at 38, the button sits at 42 and the form is 113 high.
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    ''' <summary>
    ''' The title and the box come only from Nome_Mes and ValorMes, so those must be set before this
    ''' call.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal FF As Integer, ByVal PKPessoal As Integer)
        Text = Nome_Mes
        txtValor.Text = ValorMes
    End Sub

    ''' <summary>
    ''' Locks the box and hides Gravar, so the dialog can only be closed without raising
    ''' AlterouDados.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtValor.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If IsNumeric(txtValor.Text) Then ValorMes = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        Close()
        Dispose()
        ' Raised after Close and Dispose; the arguments come from plain properties, which stay
        ' readable.
        RaiseEvent AlterouDados(NumeroMes, ValorMes)
    End Sub

End Class

Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the sick-leave allowance of a salary: pay lost, pay recovered and days without pay; the allowance is the pay recovered less the rest.</summary>
Public Class JDoenca
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' ValorAbono is Total_Doenca. TemRetroactivo is True when the prior-years amount is non-zero.
    ''' This form always sends 0 for both multi-currency values.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double)

    Public Property PDocente As Boolean
    Public Property DescontaSS As Boolean
    Public Property PHorario As Double
    Public Property PVencBase As Double
    ''' <summary>
    ''' The allowance record, edited in place. PopulateForm and Gravar both read it, so it must be
    ''' set first.
    ''' </summary>
    Public Property DTO_VencDoenca As DTOVencDoenca
    Public Property DTO_VencBase As DTOVencRubricaPrincipal
    Public Property DTO_VencParent As DTOVencParentalidade
    Public Property LAbonos As List(Of DTOVencimentoAbono)
    Public Property DG_Abonos As Gizmox.WebGUI.Forms.DataGridView
    Public Property anoVenc As Integer
    Public Property mesVenc As Integer

    ''' <summary>
    ''' Pay lost, which is subtracted in the total.
    ''' </summary>
    Friend WithEvents txtPerda As TextBoxComVirgula
    ''' <summary>
    ''' Pay recovered, the positive side of the total.
    ''' </summary>
    Friend WithEvents txtRecuperado As TextBoxComVirgula
    ''' <summary>
    ''' Value of the days without pay, also subtracted from the total.
    ''' </summary>
    Friend WithEvents txtZeroPerc As TextBoxComVirgula
    ''' <summary>
    ''' Retroactive amount from earlier years. It is kept out of the total and reported separately
    ''' in the event.
    ''' </summary>
    Friend WithEvents txtValorR As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Perda de Vencimento", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtPerda = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtPerda) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Vencimento Recuperado", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtRecuperado = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtRecuperado) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Dias sem Remuneração (valor)", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtZeroPerc = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtZeroPerc) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Retroativos Anos Anteriores", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorR = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorR) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        ' Four rows leave y at 122, which puts the button at 126 and gives a height of 197.
        Size = New Size(420, y + 75)
    End Sub

    ''' <summary>
    ''' Fills the four boxes from DTO_VencDoenca. Total_Doenca is not shown; Gravar rebuilds it.
    ''' </summary>
    Public Sub PopulateForm()
        Text = "Doença"
        txtPerda.Text = DTO_VencDoenca.PerdaVenc_Total
        txtRecuperado.Text = DTO_VencDoenca.RecupVenc_Total
        txtZeroPerc.Text = DTO_VencDoenca.ValorDias_ZeroPerc
        txtValorR.Text = DTO_VencDoenca.Total_DoencaR
    End Sub

    ''' <summary>
    ''' Read-only mode: all four boxes are disabled and the save button is hidden.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtPerda.Enabled = False
        txtRecuperado.Enabled = False
        txtZeroPerc.Enabled = False
        txtValorR.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If IsNumeric(txtPerda.Text) Then DTO_VencDoenca.PerdaVenc_Total = UtilService.Arredonda(CDbl(txtPerda.Text), 2)
        If IsNumeric(txtRecuperado.Text) Then DTO_VencDoenca.RecupVenc_Total = UtilService.Arredonda(CDbl(txtRecuperado.Text), 2)
        If IsNumeric(txtZeroPerc.Text) Then DTO_VencDoenca.ValorDias_ZeroPerc = UtilService.Arredonda(CDbl(txtZeroPerc.Text), 2)
        If IsNumeric(txtValorR.Text) Then DTO_VencDoenca.Total_DoencaR = UtilService.Arredonda(CDbl(txtValorR.Text), 2)
        ' Recomputed on every Gravar from the stored fields, changed or not. Recovered 500, lost
        ' 800 and zero-pay days 50 give 500 - 800 - 50 = -350. The retroactive amount is not
        ' included.
        DTO_VencDoenca.Total_Doenca = UtilService.Arredonda(DTO_VencDoenca.RecupVenc_Total - DTO_VencDoenca.PerdaVenc_Total - DTO_VencDoenca.ValorDias_ZeroPerc, 2)
        ' Closed and disposed before the event is raised.
        Close()
        Dispose()
        ' A retroactive amount of 0 sends TemRetroactivo False with a value of 0. An amount of 75
        ' sends True and 75, alongside the allowance total.
        RaiseEvent AlterouDados(DTO_VencDoenca.Total_Doenca, DTO_VencDoenca.Total_DoencaR <> 0, DTO_VencDoenca.Total_DoencaR, 0, 0)
    End Sub

End Class

Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the cash-handling allowance of a salary (Angola schools): days and their value, this year's and earlier years' retroactives.</summary>
Public Class JAbonoFalhasAngola
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only from Gravar. ValorAbono is the days' value plus this year's retroactive,
    ''' TemRetroactivo is True only when earlier years' retroactive is above zero, that amount goes
    ''' in ValorRetroactivo, and both multi-currency values are always 0 here.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double)

    Public Property anoVenc As Integer
    ''' <summary>
    ''' Must be set before PopulateForm or Gravar; Gravar writes the new values onto this same
    ''' object, so the caller sees them there as well as in the event.
    ''' </summary>
    Public Property DTOVencFalhas As DTOVencAbonoFalhas

    Friend WithEvents txtDiasAbono As TextBoxComVirgula
    Friend WithEvents txtValorTotalDias As TextBoxComVirgula
    Friend WithEvents txtValorRetroactivo As TextBoxComVirgula
    Friend WithEvents txtValorRetroactivoR As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        ' Each row is a right-aligned label at x 10 with its box at x 250, and y advances 28 per
        ' row; the button and form height follow the final y. With four rows y ends at 122, so the
        ' button sits at 126 and the form is 197 tall.
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Nº de Dias", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtDiasAbono = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtDiasAbono) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor dos Dias", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorTotalDias = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorTotalDias) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Retroativos do Ano", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorRetroactivo = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorRetroactivo) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Retroativos Anos Anteriores", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorRetroactivoR = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorRetroactivoR) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    Public Sub PopulateForm()
        Text = "Abono para Falhas"
        ' Numbers are put into Text through VB's implicit conversion, which uses the current
        ' culture, so decimals show with that culture's separator.
        txtDiasAbono.Text = DTOVencFalhas.Numero_DiasAbono
        txtValorTotalDias.Text = DTOVencFalhas.ValorTotal_Dias
        txtValorRetroactivo.Text = DTOVencFalhas.Valor_RetroactivoAno
        txtValorRetroactivoR.Text = DTOVencFalhas.Valor_RetroactivoR
    End Sub

    ''' <summary>
    ''' Read-only mode disables the boxes and hides Gravar, so the form can only be closed without
    ''' changing the object or raising AlterouDados.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtDiasAbono.Enabled = False
        txtValorTotalDias.Enabled = False
        txtValorRetroactivo.Enabled = False
        txtValorRetroactivoR.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' Days are kept whole: CInt rounds to even, so 2.5 becomes 2 and 3.5 becomes 4. Each box
        ' is checked on its own, so one bad entry does not block the others.
        If IsNumeric(txtDiasAbono.Text) Then DTOVencFalhas.Numero_DiasAbono = CInt(CDbl(txtDiasAbono.Text))
        If IsNumeric(txtValorTotalDias.Text) Then DTOVencFalhas.ValorTotal_Dias = UtilService.Arredonda(CDbl(txtValorTotalDias.Text), 2)
        If IsNumeric(txtValorRetroactivo.Text) Then DTOVencFalhas.Valor_RetroactivoAno = UtilService.Arredonda(CDbl(txtValorRetroactivo.Text), 2)
        If IsNumeric(txtValorRetroactivoR.Text) Then DTOVencFalhas.Valor_RetroactivoR = UtilService.Arredonda(CDbl(txtValorRetroactivoR.Text), 2)
        ' Close and Dispose run before RaiseEvent, so handlers must read the arguments or the
        ' object, not the boxes. For example, days' value 150 plus this year's 30.5 raises
        ' ValorAbono 180.5; earlier years' 20 gives TemRetroactivo True with 20, while 0 or a
        ' negative amount gives False with that amount.
        Close()
        Dispose()
        RaiseEvent AlterouDados(UtilService.Arredonda(DTOVencFalhas.ValorTotal_Dias + DTOVencFalhas.Valor_RetroactivoAno, 2), DTOVencFalhas.Valor_RetroactivoR > 0, DTOVencFalhas.Valor_RetroactivoR, 0, 0)
    End Sub

End Class

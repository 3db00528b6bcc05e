Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Adds a month to a pay-position change's retroactives by hand: year, month and the base pay then received; the retroactive is the present base pay less it.</summary>
Public Class JLinhaVencBaseRetroAltPos
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only after the month and year checks pass, with the row's month name and retroactive
    ''' value already filled in.
    ''' </summary>
    Public Event CriouLinha(ByVal DTO As DTOVencBaseRetroativoAltPosRemun)


    Friend WithEvents txtAno As TextBoxComVirgula
    Friend WithEvents txtMes As TextBoxComVirgula
    Friend WithEvents txtRecebido As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' Each row is a right-aligned label with its box beside it, and y moves down 28 per row; the
    ''' button and form size are then worked out from the final y.
    ''' </summary>
    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Ano", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtAno = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtAno) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Mês", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtMes = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtMes) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Vencimento Recebido", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtRecebido = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtRecebido) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    ''' <summary>
    ''' Linha is created only here, so this must run before the save button is clicked.
    ''' </summary>
    Public Sub PopulateForm(ByVal AnoVencimento As Integer, ByVal VencimentoBase As Double, ByVal AnosAnteriores As Boolean)
        Text = "Retroativo"
        _Ano = AnoVencimento : _AnosAnteriores = AnosAnteriores
        ' The row starts from the present base pay and is marked as both manually created and
        ' manually changed; the year box is pre-filled with the payroll year.
        Linha = New DTOVencBaseRetroativoAltPosRemun With {._AnoRetroativo = AnoVencimento, ._VencBaseAtual = VencimentoBase, ._RegistoManual = True, ._AlteracaoManual = True}
        txtAno.Text = Linha._AnoRetroativo
        txtMes.Text = Linha._MesRetroativo
        txtRecebido.Text = Linha._VencRecebidoMesRetroativo
    End Sub

    Public Sub BloqueiaDados()
        txtAno.Enabled = False
        txtMes.Enabled = False
        txtRecebido.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' The box text goes through Double before CInt, so a decimal entry is rounded to a whole
        ' number, for example "7.6" becomes 8.
        If IsNumeric(txtAno.Text) Then Linha._AnoRetroativo = CInt(CDbl(txtAno.Text))
        If IsNumeric(txtMes.Text) Then Linha._MesRetroativo = CInt(CDbl(txtMes.Text))
        If IsNumeric(txtRecebido.Text) Then Linha._VencRecebidoMesRetroativo = UtilService.Arredonda(CDbl(txtRecebido.Text), 2)
        ' The month must lie in 1 to 12. Unless earlier years are allowed, the year must equal the
        ' payroll year given to PopulateForm.
        If Linha._MesRetroativo < 1 OrElse Linha._MesRetroativo > 12 OrElse (Not _AnosAnteriores AndAlso Linha._AnoRetroativo <> _Ano) Then
            Utils.MostraMessageBox("Retroativos", "Mês ou ano inválido.")
            Exit Sub
        End If
        Linha._NomeMesRetroativo = New InovarServices.Pessoal.UtilVencimentosService().DaNomeMesVencimento(Linha._MesRetroativo, False, False)
        ' The retroactive is the present base pay less what was received, rounded to 2 decimals.
        ' For example, 1500 - 1420.5 = 79.5. It is negative if more was received.
        Linha._ValorRetroativo = UtilService.Arredonda(Linha._VencBaseAtual - Linha._VencRecebidoMesRetroativo, 2)
        ' The form is closed and disposed before the event is raised, but the handler still gets
        ' Linha, because the event passes a reference to it.
        Close()
        Dispose()
        RaiseEvent CriouLinha(Linha)
    End Sub

    ''' <summary>
    ''' The row is shared state: PopulateForm creates it, and the save click fills it in and hands
    ''' it on.
    ''' </summary>
    Private Linha As DTOVencBaseRetroativoAltPosRemun
    Private _Ano As Integer
    Private _AnosAnteriores As Boolean

End Class

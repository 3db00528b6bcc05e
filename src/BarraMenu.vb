Imports Gizmox.WebGUI.Forms

''' <summary>
''' The menu bar of the main window's header: one label per top menu, whose click announces that
''' menu, and the way out of the program.
''' </summary>
Public Class BarraMenu
    Inherits UserControl

    Public Enum MenuItem
        Pessoal
        Vencimentos
        Gestao
        Diversos
        RGPD
        Sair
    End Enum

    Public Event MenuClicked(item As MenuItem)

    Friend WithEvents LblPessoal As Label = NovoMenu("Pessoal")
    Friend WithEvents lblVencimentos As Label = NovoMenu("Vencimentos")
    Friend WithEvents lblGestao As Label = NovoMenu("Gestão")
    Friend WithEvents lblDiversos As Label = NovoMenu("Diversos")

    Public Sub New()
        Height = 23
        ' Docked left in reverse order, so Pessoal comes first.
        Controls.AddRange({lblDiversos, lblGestao, lblVencimentos, LblPessoal})
    End Sub

    Private Shared Function NovoMenu(texto As String) As Label
        Return New Label With {.Text = texto, .Dock = DockStyle.Left, .Width = 110, .Cursor = Cursors.Hand,
            .ForeColor = Color.White, .Font = New Font("Arial", 9.75!, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleCenter}
    End Function

    Private Sub LblPessoal_Click(sender As Object, e As EventArgs) Handles LblPessoal.Click
        RaiseEvent MenuClicked(MenuItem.Pessoal)
    End Sub

    Private Sub lblVencimentos_Click(sender As Object, e As EventArgs) Handles lblVencimentos.Click
        RaiseEvent MenuClicked(MenuItem.Vencimentos)
    End Sub

    Private Sub lblGestao_Click(sender As Object, e As EventArgs) Handles lblGestao.Click
        RaiseEvent MenuClicked(MenuItem.Gestao)
    End Sub

    Private Sub lblDiversos_Click(sender As Object, e As EventArgs) Handles lblDiversos.Click
        RaiseEvent MenuClicked(MenuItem.Diversos)
    End Sub

    ''' <summary>Opens the Pessoal menu as a click on its label would.</summary>
    Public Sub ClicaNoBotaoDoMenu_Pessoal()
        RaiseEvent MenuClicked(MenuItem.Pessoal)
    End Sub

    ''' <summary>Signs out: the open screen is closed, the session ended and the sign-in form takes the window.</summary>
    Public Sub SairDoPrograma()
        RaiseEvent MenuClicked(MenuItem.Sair)
        Dim sessao = System.Web.HttpContext.Current?.Session
        If sessao IsNot Nothing Then
            sessao.Abandon()
            ' Like a web session abandoned during a request, it is emptied once the current event is
            ' over, so the code that called this (Inicial's start-up) still finishes.
            If IsHandleCreated Then BeginInvoke(New Action(AddressOf sessao.Clear)) Else sessao.Clear()
        End If
        Context.Redirect("frmLogin.wgx")
    End Sub
End Class

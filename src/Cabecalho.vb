Imports Gizmox.WebGUI.Forms

''' <summary>
''' The main window's header: the school, the signed-in user with profile and years, and the menu
''' bar. It takes the years chosen in IdentificaPessoal as its own and passes on the profile and
''' menu events.
''' </summary>
Public Class Cabecalho
    Inherits UserControlWithAnoLectivo

    Public Event MudouPerfil(perfil As String)
    Public Event MenuClicked(item As BarraMenu.MenuItem)

    Public WithEvents IdentificaPessoal As New IdentificaPessoal With {.Dock = DockStyle.Fill}
    Public WithEvents IdentificaEscola As New IdentificaEscola With {.Dock = DockStyle.Left}
    Public WithEvents MenuProfessor As New BarraMenu With {.Dock = DockStyle.Bottom}

    Public Sub New()
        Controls.AddRange({IdentificaPessoal, IdentificaEscola, MenuProfessor})
    End Sub

    Private Sub IdentificaPessoal_AnoLectivoChanged(anoLectivo As Integer) Handles IdentificaPessoal.AnoLectivoChanged
        Me.Anolectivo = anoLectivo
    End Sub

    Private Sub IdentificaPessoal_AnoCivilChanged(anoCivil As Integer) Handles IdentificaPessoal.AnoCivilChanged
        Me.AnoCivil = anoCivil
    End Sub

    Private Sub IdentificaPessoal_MudouPerfil(perfil As String) Handles IdentificaPessoal.MudouPerfil
        RaiseEvent MudouPerfil(perfil)
    End Sub

    Private Sub MenuProfessor_MenuClicked(item As BarraMenu.MenuItem) Handles MenuProfessor.MenuClicked
        RaiseEvent MenuClicked(item)
    End Sub
End Class

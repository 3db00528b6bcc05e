Imports Gizmox.WebGUI.Forms

''' <summary>
''' The absence tables of Diversos » Tabelas: the absence types with their service-time deductions
''' (TabTabelas) and the salary deduction per absence code (TabFaltasVencimentos). Choosing a page
''' tells the host which report the print bar offers for it.
''' </summary>
Public Class TabsFaltas
    Inherits UserControlWithAnoLectivo

    Public Event ClicouTabFaltasTempoServico()
    Public Event ClicouTabFaltasVencimentos()
    Public Event AnulaImpressoes()

    Private WithEvents Paginas As New TabControl With {.Dock = DockStyle.Fill}
    Private ReadOnly PaginaTempoServico As New TabPage With {.Name = "TabFaltasTempoServico", .Text = "Tipos de Faltas"}
    Private ReadOnly PaginaVencimentos As New TabPage With {.Name = "TabFaltasVencimentos", .Text = "Faltas / Vencimentos"}
    Private ReadOnly Tabelas As New TabTabelas With {.Dock = DockStyle.Fill}
    Private ReadOnly Vencimentos As New TabFaltasVencimentos With {.Dock = DockStyle.Fill}

    Public Sub New()
        PaginaTempoServico.Controls.Add(Tabelas)
        PaginaVencimentos.Controls.Add(Vencimentos)
        Paginas.TabPages.Add(PaginaTempoServico)
        Paginas.TabPages.Add(PaginaVencimentos)
        Controls.Add(Paginas)
    End Sub

    ''' <summary>Loads the page shown, for the calendar year given.</summary>
    Public Sub PopulateForm(AnoCivil As Integer)
        Me.AnoCivil = AnoCivil
        MostraPagina()
    End Sub

    Private Sub Paginas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Paginas.SelectedIndexChanged
        MostraPagina()
    End Sub

    Private Sub MostraPagina()
        If Paginas.SelectedTab Is PaginaVencimentos Then
            Vencimentos.AnoCivil = AnoCivil
            Vencimentos.PopulateForm()
            RaiseEvent ClicouTabFaltasVencimentos()
        ElseIf Paginas.SelectedTab Is PaginaTempoServico Then
            Tabelas.AnoCivil = AnoCivil
            Tabelas.PopulateForm()
            RaiseEvent ClicouTabFaltasTempoServico()
        Else
            RaiseEvent AnulaImpressoes()
        End If
    End Sub

End Class

Imports Gizmox.WebGUI.Forms

''' <summary>
''' The tables of Diversos » Tabelas: the absence types with their service-time deductions
''' (TabTabelas), the salary deduction per absence code (TabFaltasVencimentos), the payroll's general
''' tables (TabGerais) and, for the Portuguese schools in Angola, the IRT table (TabIRT). Choosing a
''' page tells the host which report the print bar offers for it; the last two offer none.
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
    Private ReadOnly PaginaGerais As New TabPage With {.Name = "TabGerais", .Text = "Tabelas Gerais"}
    Private ReadOnly PaginaIRT As New TabPage With {.Name = "TabIRT", .Text = "IRT"}
    Private ReadOnly Gerais As New TabGerais With {.Dock = DockStyle.Fill}
    Private ReadOnly IRT As New TabIRT With {.Dock = DockStyle.Fill}

    Public Sub New()
        PaginaTempoServico.Controls.Add(Tabelas)
        PaginaVencimentos.Controls.Add(Vencimentos)
        Paginas.TabPages.Add(PaginaTempoServico)
        Paginas.TabPages.Add(PaginaVencimentos)
        PaginaGerais.Controls.Add(Gerais)
        Paginas.TabPages.Add(PaginaGerais)
        PaginaIRT.Controls.Add(IRT)
        If UserHelper.EscolaPortuguesaAngola Then Paginas.TabPages.Add(PaginaIRT)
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
            If Paginas.SelectedTab Is PaginaGerais Then Gerais.PopulateForm() Else IRT.PopulateForm()
            RaiseEvent AnulaImpressoes()
        End If
    End Sub

End Class

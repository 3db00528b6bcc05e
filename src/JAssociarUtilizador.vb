Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>Links a staff record to one of the program's users that no record is linked to yet (TabDadosPessoais.btUtilizador).</summary>
Public Class JAssociarUtilizador
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Associou is raised only after the link has been saved, so the caller can show the linked
    ''' user.
    ''' </summary>
    Public Event Associou()

    Friend WithEvents DGUtilizadores As New DataGridView
    Friend WithEvents btAssociar As New Button With {.Text = "Associar"}
    Friend WithEvents btFechar As New Button With {.Text = "Fechar"}

    Private ReadOnly ServicoPessoal As New PessoalService
    Private _IDFuncionario As Integer

    Public Sub New()
        Text = "Associar utilizador"
        ClientSize = New System.Drawing.Size(420, 260)
        DGUtilizadores.Location = New System.Drawing.Point(8, 30)
        DGUtilizadores.Size = New System.Drawing.Size(404, 190)
        DGUtilizadores.ReadOnly = True
        DGUtilizadores.AllowUserToAddRows = False
        ' With read-only full-row selection, CurrentRow always identifies one whole user.
        DGUtilizadores.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        btAssociar.Location = New System.Drawing.Point(256, 226)
        btFechar.Location = New System.Drawing.Point(337, 226)
        Controls.AddRange(New System.Windows.Forms.Control() {DGUtilizadores, btAssociar, btFechar})
    End Sub

    ''' <summary>Lists the users free to link; the title names the staff member.</summary>
    Public Sub PopulateForm(IDFuncionario As Integer, Docente As Boolean, Nome As String)
        _IDFuncionario = IDFuncionario
        ' Docente affects only the window title.
        Text = "Associar utilizador a " & Nome & If(Docente, " (Docente)", " (Não Docente)")
        ' Columns and rows are cleared first, so calling PopulateForm again does not duplicate
        ' them.
        DGUtilizadores.Columns.Clear()
        DGUtilizadores.Columns.Add("Login", "Utilizador")
        DGUtilizadores.Columns.Add("Nome", "Nome")
        DGUtilizadores.Rows.Clear()
        For Each r As DataRow In ServicoPessoal.DaListaUtilizadoresSemFicha().Rows
            ' Rows.Add returns the new row's index. That row's Tag keeps the user key that
            ' btAssociar_Click sends to AssociaUtilizador.
            DGUtilizadores.Rows(DGUtilizadores.Rows.Add(r("Login"), r("Nome"))).Tag = CInt(r("PK_Utilizador"))
        Next
    End Sub

    Private Sub btAssociar_Click(sender As Object, e As EventArgs) Handles btAssociar.Click
        ' CurrentRow is Nothing when the list is empty or nothing is selected, and then nothing is
        ' saved.
        If DGUtilizadores.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Associar utilizador", "Escolha o utilizador.")
            Exit Sub
        End If
        ServicoPessoal.AssociaUtilizador(_IDFuncionario, CInt(DGUtilizadores.CurrentRow.Tag))
        RaiseEvent Associou()
        ' The event is raised before Close, so handlers still find the window open.
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

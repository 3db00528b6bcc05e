Imports InovarMais.Core

''' <summary>Diversos » Utilizadores » Alterações: the users of the program with when each was created and their state (active, blocked, note), the newest first.</summary>
Public Class MenuAlteracoesUtilizadores
    Inherits UserControlWithAnoLectivo

    Private ReadOnly DGUtilizadores As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Controls.Add(DGUtilizadores)
    End Sub

    Public Sub PopulateForm()
        DGUtilizadores.DataSource = SQL.Q(SQL.BdItem.Utilizadores,
            "SELECT u.Login, IFNULL(n.Nome, '') AS Nome, u.Email, u.DataCriacao AS `Criado em`, u.Ativo, u.Bloqueado, IFNULL(u.Comentario, '') AS Comentario " &
            "FROM Utilizador u LEFT JOIN NomesUtilizadores n ON n.FK_Utilizador = u.PK_Utilizador ORDER BY u.DataCriacao DESC, u.Login")
    End Sub

End Class

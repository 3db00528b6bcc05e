Imports InovarMais.Core

''' <summary>Diversos » Utilizadores » Acessos dos utilizadores: each user of the program and the last time they signed in, the latest first.</summary>
Public Class MenuControloAcessos
    Inherits UserControlWithAnoLectivo

    Private ReadOnly DGAcessos As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Controls.Add(DGAcessos)
    End Sub

    Public Sub PopulateForm()
        DGAcessos.DataSource = SQL.Q(SQL.BdItem.Utilizadores,
            "SELECT u.Login, IFNULL(n.Nome, '') AS Nome, u.UltimoLogin AS `Último acesso` FROM Utilizador u LEFT JOIN NomesUtilizadores n ON n.FK_Utilizador = u.PK_Utilizador " &
            "ORDER BY u.UltimoLogin IS NULL, u.UltimoLogin DESC, u.Login")
    End Sub

End Class

Imports InovarMais.Core

''' <summary>
''' The users who give the final ruling on absences in the manager flow (UtilizadorDespachoFaltas):
''' every user of the program with a tick and the address for the notices; saving replaces the school's list.
''' </summary>
Public Class JUtilizadorDespachoFaltas
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGUtilizadores As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(8, 8), .Size = New Size(600, 300), .AllowUserToAddRows = False}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(528, 315), .Width = 80}

    Public Sub New()
        Text = "Despacho final das faltas"
        ClientSize = New Size(616, 345)
        Controls.AddRange({DGUtilizadores, btGravar})
    End Sub

    Public Sub PopulateForm()
        ' Maps each chosen user id to its stored notice address, with a database null read as an
        ' empty string; rows with no school count as chosen too. A user listed both for this
        ' school and with no school makes ToDictionary throw.
        Dim escolhidos = SQL.Q(SQL.BdItem.Pessoal, "SELECT Fk_Utilizador, EmailEnvioComunicacoes FROM UtilizadorDespachoFaltas WHERE Fk_Escola = @e OR Fk_Escola IS NULL",
                               SQL.Parameter("e", UserHelper.IDDaEscola)).Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) If(IsDBNull(r(1)), "", CStr(r(1))))
        Dim dt As New DataTable
        dt.Columns.Add("Despacha", GetType(Boolean))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Email", GetType(String))
        dt.Columns.Add("Pk", GetType(Integer))
        ' Only active users are listed, named by NomesUtilizadores or else by login, and sorted by
        ' that name.
        For Each r As DataRow In SQL.Q(SQL.BdItem.Utilizadores, "SELECT u.PK_Utilizador, IFNULL(n.Nome, u.Login), IFNULL(u.Email, '') FROM Utilizador u " &
                                       "LEFT JOIN NomesUtilizadores n ON n.FK_Utilizador = u.PK_Utilizador WHERE u.Ativo = 1 ORDER BY 2").Rows
            Dim pk = CInt(r(0))
            ' A stored non-empty address wins over the user's own; e.g. a chosen user stored with
            ' an empty address shows the Utilizador email instead.
            dt.Rows.Add(escolhidos.ContainsKey(pk), r(1), If(escolhidos.ContainsKey(pk) AndAlso escolhidos(pk) <> "", escolhidos(pk), r(2)), pk)
        Next
        DGUtilizadores.DataSource = dt
        ' Pk stays in the table for saving, though hidden.
        DGUtilizadores.Columns("Pk").Visible = False
        DGUtilizadores.Columns("Nome").ReadOnly = True
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' Commits the cell being edited so its tick or address reaches the DataTable before the
        ' rows are read.
        DGUtilizadores.EndEdit()
        ' Only this school's rows are deleted, so rows with no school stay and reappear ticked on
        ' the next load.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM UtilizadorDespachoFaltas WHERE Fk_Escola = @e", SQL.Parameter("e", UserHelper.IDDaEscola))
        For Each r As DataRow In CType(DGUtilizadores.DataSource, DataTable).Rows
            If Not CBool(r("Despacha")) Then Continue For
            ' Each ticked row is inserted with its shown name and trimmed address; the delete and
            ' the inserts are separate calls.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO UtilizadorDespachoFaltas (Fk_Escola, Fk_Utilizador, Nome, EmailEnvioComunicacoes) VALUES (@e, @u, @n, @m)",
                  SQL.Parameter("e", UserHelper.IDDaEscola), SQL.Parameter("u", r("Pk")), SQL.Parameter("n", r("Nome")), SQL.Parameter("m", Trim(CStr(r("Email")))))
        Next
        Close()
    End Sub

End Class

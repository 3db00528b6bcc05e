Imports InovarMais.Core

''' <summary>The school's data-protection policy text (ConfigPoliticas), edited and saved.</summary>
Public Class JConfigPoliticas
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly txtPolitica As New Gizmox.WebGUI.Forms.TextBox With {.Multiline = True, .Location = New Point(8, 8), .Size = New Size(560, 300), .ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(488, 315), .Width = 80}

    Public Sub New()
        Text = "Políticas"
        ClientSize = New Size(576, 345)
        Controls.AddRange({txtPolitica, btGravar})
    End Sub

    Public Sub PopulateForm()
        Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Politica FROM ConfigPoliticas WHERE Fk_Escola = @e", SQL.Parameter("e", UserHelper.IDDaEscola))
        ' When no row exists for the school, or its text is null, the box is left empty.
        txtPolitica.Text = If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' The delete and the insert together keep one row per school, recording the user and IP
        ' with the database's current time.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ConfigPoliticas WHERE Fk_Escola = @e; INSERT INTO ConfigPoliticas (Fk_Escola, Politica, Utilizador, DataAlteracao) VALUES (@e, @p, @u, NOW())",
              SQL.Parameter("e", UserHelper.IDDaEscola), SQL.Parameter("p", txtPolitica.Text), SQL.Parameter("u", UserHelper.LogUtilizadorIP))
        ' The window closes without a confirmation message.
        Close()
    End Sub

End Class

Imports InovarMais.Core

''' <summary>The SIGE access points of the school's Unicard portal (PontosAcessoSIGE): code, description and whether they count entries or exits; added, changed and removed in the grid.</summary>
Public Class JPontosAcessoSIGE
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGPontos As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(8, 8), .Size = New Size(500, 260)}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(428, 275), .Width = 80}
    ''' <summary>
    ''' This is the table bound to the grid, so the grid's edits, new rows and deletions land here,
    ''' where btGravar_Click reads them.
    ''' </summary>
    Private _Pontos As DataTable

    Public Sub New()
        Text = "Pontos de acesso SIGE"
        ClientSize = New Size(516, 305)
        Controls.AddRange({DGPontos, btGravar})
    End Sub

    Public Sub PopulateForm()
        ' Only the points of the session's Unicard portal are loaded, and the save touches only
        ' that portal.
        _Pontos = SQL.Q(SQL.BdItem.Pessoal, "SELECT Codigo, Descricao, Entrada FROM PontosAcessoSIGE WHERE Portal = @p ORDER BY Codigo", SQL.Parameter("p", UserHelper.PortalUnicardSIGE))
        DGPontos.DataSource = _Pontos
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        DGPontos.EndEdit()
        ' Saving replaces the portal's whole list: every stored point is deleted first and the
        ' grid's remaining rows are inserted again. The DELETE therefore has to run before the
        ' INSERT loop.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PontosAcessoSIGE WHERE Portal = @p", SQL.Parameter("p", UserHelper.PortalUnicardSIGE))
        For Each r As DataRow In _Pontos.Rows
            ' A deleted row's values can't be read, so deleted rows are skipped. Rows with a null
            ' or blank code are skipped too, which means they are not stored.
            If r.RowState = DataRowState.Deleted OrElse IsDBNull(r("Codigo")) OrElse Trim(CStr(r("Codigo"))) = "" Then Continue For
            ' The code is saved trimmed, and a missing Entrada is saved as False.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PontosAcessoSIGE (Portal, Codigo, Descricao, Entrada) VALUES (@p, @c, @d, @e)", SQL.Parameter("p", UserHelper.PortalUnicardSIGE),
                  SQL.Parameter("c", Trim(CStr(r("Codigo")))), SQL.Parameter("d", r("Descricao")), SQL.Parameter("e", If(IsDBNull(r("Entrada")), False, r("Entrada"))))
        Next
        Close()
    End Sub

End Class

Imports InovarMais.Core

''' <summary>
''' Postal code picker (Misi.T_Codigos_Postais): searches by the code's parts and the locality the
''' caller hands in (ValorCP4, ValorCP3, ValorLocalidade); a double-click or OK on a row raises
''' EscolheuCodigoPostal and closes.
''' </summary>
Public Class JLocalidades
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' These are the starting values for the three search boxes. Only PopulateForm reads them, so
    ''' the caller sets them before calling it.
    ''' </summary>
    Public Property ValorCP4 As String = ""
    Public Property ValorCP3 As String = ""
    Public Property ValorLocalidade As String = ""

    ''' <summary>
    ''' Raised with the chosen row's ID, the first part of the code as a number, and the second part
    ''' and the locality, with database nulls turned into empty strings.
    ''' </summary>
    Public Event EscolheuCodigoPostal(ByVal ID As Integer, ByVal CP4 As Integer, ByVal CP3 As String, ByVal Localidade As String)

    Private WithEvents txtCP4 As New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(10, 10), .Width = 50}
    Private WithEvents txtCP3 As New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(65, 10), .Width = 40}
    Private WithEvents txtLocalidade As New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(110, 10), .Width = 200}
    Private WithEvents btPesquisar As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(315, 8), .Width = 80, .Text = "Pesquisar"}
    Private WithEvents btOK As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(315, 330), .Width = 80, .Text = "OK"}
    ''' <summary>
    ''' Single full-row selection makes CurrentRow the one row the user picked, which is what
    ''' Escolhe reads.
    ''' </summary>
    Private WithEvents DGLocalidades As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(10, 40), .Size = New Size(385, 280),
        .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}

    Public Sub New()
        Text = "Códigos Postais"
        ClientSize = New Size(405, 365)
        Controls.AddRange({txtCP4, txtCP3, txtLocalidade, btPesquisar, DGLocalidades, btOK})
    End Sub

    ''' <summary>
    ''' Copies the caller's values, trimmed, into the boxes and runs the search at once, so the grid
    ''' opens already filtered.
    ''' </summary>
    Public Sub PopulateForm()
        txtCP4.Text = Trim(ValorCP4)
        txtCP3.Text = Trim(ValorCP3)
        txtLocalidade.Text = Trim(ValorLocalidade)
        Pesquisa()
    End Sub

    ''' <summary>The codes starting with the typed parts whose locality contains the typed text (at most 500).</summary>
    Private Sub Pesquisa()
        ' The trimmed text of each box is a prefix for Codigo and CP3 and a substring for the
        ' locality. IFNULL keeps rows with a null CP3 or locality from being dropped by LIKE. The
        ' values go in as parameters, not pasted into the SQL.
        DGLocalidades.DataSource = SQL.Q(SQL.BdItem.Misi,
            "SELECT Id_Codigo_Postal AS ID, Codigo AS CP4, CP3, Localidade FROM T_Codigos_Postais" &
            " WHERE Codigo LIKE CONCAT(@cp4, '%') AND IFNULL(CP3, '') LIKE CONCAT(@cp3, '%') AND IFNULL(Localidade, '') LIKE CONCAT('%', @loc, '%')" &
            " ORDER BY Codigo, CP3 LIMIT 500",
            SQL.Parameter("cp4", Trim(txtCP4.Text)), SQL.Parameter("cp3", Trim(txtCP3.Text)), SQL.Parameter("loc", Trim(txtLocalidade.Text)))
        ' The ID column exists only once the result is bound, so it is checked before being
        ' hidden. It stays in the underlying row for Escolhe.
        If DGLocalidades.Columns.Contains("ID") Then DGLocalidades.Columns("ID").Visible = False
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisa()
    End Sub

    ''' <summary>
    ''' The double-click and the OK button share Escolhe, which reads CurrentRow rather than the
    ''' clicked cell's index.
    ''' </summary>
    Private Sub DGLocalidades_CellDoubleClick(sender As Object, e As EventArgs) Handles DGLocalidades.CellDoubleClick
        Escolhe()
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        Escolhe()
    End Sub

    Private Sub Escolhe()
        ' With no current row, for example an empty result, nothing is raised and the dialog stays
        ' open.
        If DGLocalidades.CurrentRow Is Nothing Then Exit Sub
        ' The grid is bound to the query's DataTable, so each DataBoundItem is a DataRowView that
        ' leads back to the source row.
        Dim r = CType(DGLocalidades.CurrentRow.DataBoundItem, DataRowView).Row
        ' Val reads CP4 as a number before CInt, so a value that doesn't start with digits gives 0
        ' instead of throwing.
        RaiseEvent EscolheuCodigoPostal(CInt(r("ID")), CInt(Val(r("CP4"))), If(IsDBNull(r("CP3")), "", CStr(r("CP3"))), If(IsDBNull(r("Localidade")), "", CStr(r("Localidade"))))
        ' The event is raised before Close, so handlers run while this form is still open.
        Close()
    End Sub

End Class

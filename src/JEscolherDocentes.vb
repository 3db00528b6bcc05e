''' <summary>Picks teachers from the active teaching staff: the ticked ones are handed back through Escolheu.</summary>
Public Class JEscolherDocentes
    Inherits InovarMais.Core.Web.FormBase

    Public Event Escolheu(ByVal L As List(Of InovarServices.DALDTOs.DTOListaPessoal))

    Private ReadOnly DGDocentes As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(8, 8), .Size = New Size(480, 300), .AllowUserToAddRows = False}
    Private WithEvents btOK As New Gizmox.WebGUI.Forms.Button With {.Text = "OK", .Location = New Point(408, 315), .Width = 80}
    Private _Lista As List(Of InovarServices.DALDTOs.DTOListaPessoal)

    Public Sub New()
        Text = "Escolher Docentes"
        ClientSize = New Size(496, 345)
        Controls.AddRange({DGDocentes, btOK})
    End Sub

    Public Sub PopulateForm()
        ' Reads the active list of type 1, the teachers' list in JEscolherFuncionariosD's terms.
        _Lista = New InovarServices.Pessoal.PessoalService().DaListaPessoal(True, 1)
        Dim dt As New DataTable
        dt.Columns.Add("Escolher", GetType(Boolean))
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        ' Table rows are added in _Lista's order, so row i matches _Lista(i) when OK is clicked.
        For Each p In _Lista
            dt.Rows.Add(False, p.NumProcesso, p.Nome)
        Next
        DGDocentes.DataSource = dt
        ' Only the Escolher column stays editable.
        DGDocentes.Columns("Processo").ReadOnly = True
        DGDocentes.Columns("Nome").ReadOnly = True
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        DGDocentes.EndEdit()
        Dim dt = CType(DGDocentes.DataSource, DataTable)
        ' Commits pending edits, then returns the _Lista entries whose table row is ticked, by
        ' index. With nothing ticked, an empty list is raised.
        RaiseEvent Escolheu(Enumerable.Range(0, dt.Rows.Count).Where(Function(i) CBool(dt.Rows(i)("Escolher"))).Select(Function(i) _Lista(i)).ToList())
        Close()
    End Sub

End Class

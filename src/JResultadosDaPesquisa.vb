Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>The hits of a staff search when there are several: the user picks one and its process number is handed back.</summary>
Public Class JResultadosDaPesquisa
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Only the process number of the chosen hit is handed back.
    ''' </summary>
    Public Event EscolheuElemento(Processo As Integer)

    ''' <summary>
    ''' Set this before PopulateForm. An empty list gives an empty grid.
    ''' </summary>
    Public Property Lista_Resultados As New List(Of DTOProcuraPessoal)

    Friend WithEvents DGResultados As New DataGridView
    Friend WithEvents btEscolher As New Button With {.Text = "Escolher"}

    Public Sub New()
        Text = "Resultados da pesquisa"
        ClientSize = New System.Drawing.Size(520, 280)
        DGResultados.Location = New System.Drawing.Point(8, 8)
        DGResultados.Size = New System.Drawing.Size(504, 230)
        DGResultados.ReadOnly = True
        DGResultados.AllowUserToAddRows = False
        DGResultados.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        btEscolher.Location = New System.Drawing.Point(437, 246)
        Controls.AddRange(New System.Windows.Forms.Control() {DGResultados, btEscolher})
    End Sub

    ''' <summary>One row per hit: process number, name, teacher S/N and what matched.</summary>
    Public Sub PopulateForm()
        ' Columns and rows are rebuilt on each call, so it can run again after Lista_Resultados
        ' changes.
        DGResultados.Columns.Clear()
        DGResultados.Columns.Add("Processo", "Processo")
        DGResultados.Columns.Add("Nome", "Nome")
        DGResultados.Columns.Add("Docente", "Docente")
        DGResultados.Columns.Add("Descricao", "")
        DGResultados.Rows.Clear()
        For Each r In Lista_Resultados
            ' The Tag holds the hit itself, so Escolhe reads the process number from it and not
            ' from the cell shown.
            DGResultados.Rows(DGResultados.Rows.Add(r.Processo, r.Nome, r.Docente, r.Descricao)).Tag = r
        Next
    End Sub

    Private Sub Escolhe(Linha As Integer)
        ' Row indexes outside the grid are ignored, such as -1 from a double-click on the header.
        If Linha < 0 OrElse Linha >= DGResultados.Rows.Count Then Exit Sub
        Dim r = CType(DGResultados.Rows(Linha).Tag, DTOProcuraPessoal)
        ' The dialog closes before the event, so the handler runs after it is gone.
        Close()
        RaiseEvent EscolheuElemento(r.Processo)
    End Sub

    Private Sub DGResultados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGResultados.CellDoubleClick
        Escolhe(e.RowIndex)
    End Sub

    Private Sub btEscolher_Click(sender As Object, e As EventArgs) Handles btEscolher.Click
        ' With no current row the button does nothing.
        If DGResultados.CurrentRow IsNot Nothing Then Escolhe(DGResultados.CurrentRow.Index)
    End Sub

End Class

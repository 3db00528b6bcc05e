Imports Gizmox.WebGUI.Forms
Imports GarvoVan.V1.Models

''' <summary>The list of the reports of a report bar ("?"): short name, description and personal data; the chosen one prints through its own button.</summary>
Public Class ListaRelatorios
    Inherits InovarMais.Core.Web.FormBase

    Public Property Lista As List(Of Relatorio)

    Friend WithEvents DGRelatorios As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Friend WithEvents BtImprimir As New Button With {.Dock = DockStyle.Bottom, .Text = "Imprimir"}
    Private _Mostrados As New List(Of Relatorio)

    Public Sub New()
        Text = "Listagem de Relatórios"
        ClientSize = New Size(560, 400)
        Controls.AddRange({DGRelatorios, BtImprimir})
    End Sub

    ''' <summary>The reports whose short or long name holds one of the filter's texts; all of them with an empty filter.</summary>
    Public Sub PopulateForm(ByVal Filtro As List(Of String))
        _Mostrados = Lista.Where(Function(r) Filtro.Count = 0 OrElse Filtro.Any(Function(f) (r.NomeReduzido & " " & r.NomeExtenso).IndexOf(f, StringComparison.CurrentCultureIgnoreCase) >= 0)).OrderBy(Function(r) r.NomeReduzido).ToList
        Dim Tabela As New DataTable
        Tabela.Columns.Add("Relatório", GetType(String))
        Tabela.Columns.Add("Descrição", GetType(String))
        Tabela.Columns.Add("Dados Pessoais", GetType(String))
        For Each r In _Mostrados
            Tabela.Rows.Add(r.NomeReduzido, r.NomeExtenso, If(r.SensivelRGPD, "Sim", ""))
        Next
        DGRelatorios.DataSource = Tabela
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click, DGRelatorios.CellDoubleClick
        If DGRelatorios.CurrentRow Is Nothing OrElse DGRelatorios.CurrentRow.Index >= _Mostrados.Count Then
            MostraMessageBox("Impressões", "Não indicou o relatório")
            Exit Sub
        End If
        ' The row's code picks the report: a list sorted by a column no longer follows _Mostrados's order.
        Dim Escolhido = _Mostrados.First(Function(r) r.NomeReduzido.Equals(DGRelatorios.CurrentRow.Cells(0).Value))
        Close()
        Escolhido.Botao.Print()
    End Sub

End Class

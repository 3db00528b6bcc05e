Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared

''' <summary>The list a one-off fix shows: the rows of a query in a grid, exportable to Excel (base of the auxílios' list dialogs).</summary>
Public Class JListaAuxilio
    Inherits FormBase

    Private ReadOnly DGLista As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Private WithEvents btExportar As New Button With {.Text = "Exportar Excel", .Dock = DockStyle.Bottom}
    Private _Tabela As New DataTable
    Private _Ficheiro As String = ""

    Public Sub New()
        Width = 900 : Height = 600
        Controls.Add(DGLista) : Controls.Add(btExportar)
    End Sub

    Protected Sub Mostra(Titulo As String, Ficheiro As String, Consulta As String, ParamArray Parametros() As MySqlConnector.MySqlParameter)
        Text = Titulo : _Ficheiro = Ficheiro
        _Tabela = SQL.Q(SQL.BdItem.Pessoal, Consulta, Parametros)
        DGLista.DataSource = _Tabela
    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        SendFile(_Tabela.ExportToNewByteArrayExcel(), _Ficheiro, DownloadContentType.Excel2007)
    End Sub

End Class

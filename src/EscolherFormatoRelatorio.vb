Imports Gizmox.WebGUI.Forms

''' <summary>Asks for the file format of a report: PDF always, Excel and Word where the report offers them.</summary>
Public Class EscolherFormatoRelatorio
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents CmbFormato As New ComboBox With {.Left = 80, .Top = 16, .Width = 150, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents BtImprimir As New Button With {.Left = 150, .Top = 52, .Width = 80, .Text = "Imprimir"}

    ''' <summary>
    ''' The chosen kind with its file extension, e.g. Xls with ".xls".
    ''' </summary>
    Event PodeImprimir(ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)

    Public Sub New()
        Text = "Formato do Relatório"
        ClientSize = New Size(250, 90)
        Controls.AddRange({New Label With {.Left = 10, .Top = 19, .Width = 65, .Text = "Formato"}, CmbFormato, BtImprimir})
    End Sub

    ''' <summary>The formats as a combo of description, kind and file extension; PDF is chosen.</summary>
    Friend Shared Sub PreencheFormatos(Cmb As ComboBox, MostraExcel As Boolean, MostraWord As Boolean)
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        Tabela.Columns.Add("Extensao", GetType(String))
        Tabela.Rows.Add(DownloadContentType.Pdf, "PDF", ".pdf")
        If MostraExcel Then Tabela.Rows.Add(DownloadContentType.Xls, "Excel", ".xls")
        If MostraWord Then Tabela.Rows.Add(DownloadContentType.Word, "Word", ".doc")
        Cmb.DataSource = Tabela.DefaultView
        Cmb.DisplayMember = "Descricao"
        Cmb.ValueMember = "ID"
        Cmb.SelectedIndex = 0
    End Sub

    Public Sub PopulateForm(ByVal MostraExcel As Boolean, ByVal MostraWord As Boolean)
        PreencheFormatos(CmbFormato, MostraExcel, MostraWord)
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' The selected item is a row of the DataView set in PreencheFormatos.
        Dim Linha = CType(CmbFormato.SelectedItem, DataRowView)
        Close()
        ' ID converts back to DownloadContentType, and the extension comes from the same row.
        RaiseEvent PodeImprimir(CType(Linha("ID"), DownloadContentType), CStr(Linha("Extensao")))
    End Sub

End Class

Imports Gizmox.WebGUI.Forms

''' <summary>Asks for the date on which the substitutions listed run, and the file format.</summary>
Public Class EscolherDadosP100
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Only its date part is sent.
    ''' </summary>
    Friend WithEvents DtTermo As New DateTimePicker With {.Left = 80, .Top = 16, .Width = 150, .Format = DateTimePickerFormat.Short}
    Friend WithEvents CmbFormato As New ComboBox With {.Left = 80, .Top = 48, .Width = 150, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents BtImprimir As New Button With {.Left = 150, .Top = 84, .Width = 80, .Text = "Imprimir"}

    Event PodeImprimir(ByVal DataTermo As Date, ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)

    Public Sub New()
        Text = "Docentes em Substituição"
        ClientSize = New Size(250, 120)
        Controls.AddRange({New Label With {.Left = 10, .Top = 19, .Width = 65, .Text = "Data"}, DtTermo,
                           New Label With {.Left = 10, .Top = 51, .Width = 65, .Text = "Formato"}, CmbFormato, BtImprimir})
    End Sub

    ''' <summary>Opens on today, in PDF.</summary>
    Public Sub PopulateForm()
        DtTermo.Value = Date.Today
        ' The shared helper offers PDF, Excel and Word, with PDF selected.
        EscolherFormatoRelatorio.PreencheFormatos(CmbFormato, True, True)
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' The combo is bound to a DataView, so its selected item is a DataRowView of the format
        ' table.
        Dim Linha = CType(CmbFormato.SelectedItem, DataRowView)
        Close()
        ' .Date drops any time of day. The kind and the extension come from the same row, so they
        ' always match.
        RaiseEvent PodeImprimir(DtTermo.Value.Date, CType(Linha("ID"), DownloadContentType), CStr(Linha("Extensao")))
    End Sub

End Class

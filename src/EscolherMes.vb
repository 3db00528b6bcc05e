Imports Gizmox.WebGUI.Forms

''' <summary>Asks for a month (0: the whole year) and whether the report goes to Excel instead of PDF.</summary>
Public Class EscolherMes
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents CmbMes As New ComboBox With {.Left = 80, .Top = 16, .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 80, .Top = 52, .Width = 120, .Text = "Excel"}
    Friend WithEvents BtImprimir As New Button With {.Left = 200, .Top = 52, .Width = 80, .Text = "Imprimir"}

    Event PodeImprimir(ByVal Mes As Integer, ByVal MesTexto As String, ByVal ImpExcel As Boolean)

    Public Sub New()
        Text = "Escolher Mês"
        ClientSize = New Size(300, 90)
        Controls.AddRange({New Label With {.Left = 10, .Top = 19, .Width = 65, .Text = "Mês"}, CmbMes, ChkExcel, BtImprimir})
    End Sub

    ''' <summary>"Todos" then the twelve months by their Portuguese names; the current month is chosen.</summary>
    Public Sub PopulateForm()
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        Tabela.Rows.Add(0, "Todos")
        ' Month names come from the pt-PT culture; ProperCase capitalises the first letter of each
        ' word.
        Dim pt = New Globalization.CultureInfo("pt-PT").DateTimeFormat
        For m = 1 To 12
            Tabela.Rows.Add(m, StrConv(pt.GetMonthName(m), VbStrConv.ProperCase))
        Next
        CmbMes.DataSource = Tabela.DefaultView
        CmbMes.DisplayMember = "Descricao"
        CmbMes.ValueMember = "ID"
        CmbMes.SelectedValue = Date.Today.Month
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        Close()
        RaiseEvent PodeImprimir(CInt(CmbMes.SelectedValue), CmbMes.GetItemText(CmbMes.SelectedItem), ChkExcel.Checked)
    End Sub

End Class

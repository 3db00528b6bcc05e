Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_

''' <summary>Asks for the salary year and month (or only the year) of a payroll report, and, where offered, Excel.</summary>
Public Class EscolherSoAnoMes
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Asks for a salary year and, unless only the year is wanted, a month. PopulateForm decides
    ''' which controls show, binds the years and months, and preselects the caller's values.
    ''' Imprimir insists on a year, closes the form, and raises PodeImprimir. When the month box is
    ''' hidden, the event sends month 0 and an empty month text.
    ''' </summary>
    Friend WithEvents CmbAno As New ComboBox With {.Left = 80, .Top = 10, .Width = 100, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents CmbMes As New ComboBox With {.Left = 190, .Top = 10, .Width = 150, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 10, .Top = 44, .Width = 100, .Text = "Excel"}
    Friend WithEvents BtImprimir As New Button With {.Left = 260, .Top = 44, .Width = 80, .Text = "Imprimir"}

    Event PodeImprimir(ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal EmExcel As Boolean)

    Public Sub New()
        Text = "Escolher Ano e Mês"
        ClientSize = New Size(350, 78)
        Controls.AddRange({New Label With {.Left = 10, .Top = 13, .Width = 65, .Text = "Ano/Mês"}, CmbAno, CmbMes, ChkExcel, BtImprimir})
    End Sub

    ''' <summary>The program's civil years and the months, Ano and Mes chosen; with SoAno the month is not asked (0).</summary>
    Public Sub PopulateForm(ByVal SoAno As Boolean, ByVal Ano As Integer, ByVal Mes As Integer, ByVal MostraExcel As Boolean)
        CmbMes.Visible = Not SoAno
        ChkExcel.Visible = MostraExcel
        ' The years are bound as a plain list of AnoCivil integers, so SelectedItem is the year
        ' itself and CInt needs no lookup.
        CmbAno.DataSource = New ComboBoxService().DaListaAnosCivisLectivos().Select(Function(a) a.AnoCivil).ToList
        ' The preselection only takes hold if Ano equals one of the listed years.
        CmbAno.SelectedItem = Ano
        Dim Meses As New DataTable
        Meses.Columns.Add("ID", GetType(Integer))
        Meses.Columns.Add("Descricao", GetType(String))
        Dim pt = New Globalization.CultureInfo("pt-PT").DateTimeFormat
        For m = 1 To 12
            Meses.Rows.Add(m, StrConv(pt.GetMonthName(m), VbStrConv.ProperCase))
        Next
        CmbMes.DataSource = Meses.DefaultView
        CmbMes.DisplayMember = "Descricao"
        CmbMes.ValueMember = "ID"
        ' A month outside 1 to 12, such as 0 or 13, falls back to the current month.
        CmbMes.SelectedValue = If(Mes >= 1 AndAlso Mes <= 12, Mes, Date.Today.Month)
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' A year must be chosen before CInt is applied to SelectedItem.
        If CmbAno.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou o Ano")
            Exit Sub
        End If
        Close()
        ' With SoAno the month box is hidden, so the call sends (Ano, 0, "", ChkExcel.Checked);
        ' ChkExcel is passed even when it was not shown.
        RaiseEvent PodeImprimir(CInt(CmbAno.SelectedItem), If(CmbMes.Visible, CInt(CmbMes.SelectedValue), 0), If(CmbMes.Visible, CmbMes.GetItemText(CmbMes.SelectedItem), ""), ChkExcel.Checked)
    End Sub

End Class

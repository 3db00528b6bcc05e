Imports InovarServices.Pessoal

''' <summary>The files generated for the municipality in the active civil year, month by month; a double-click opens the month's files (JLogFicheiro).</summary>
Public Class MenuMunicipioVenc
    Inherits InovarMais.Core.Web.UserControlBase

    Friend WithEvents DGMeses As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}

    Public Sub New()
        DGMeses.Columns.Add("Mes", "Mês")
        DGMeses.Columns.Add("Ficheiros", "Ficheiros gerados")
        Controls.Add(DGMeses)
    End Sub

    Public Sub PopulateForm()
        DGMeses.Rows.Clear()
        ' All of the year's generated files are fetched once, and each month's count is then taken
        ' from that list by the month of Data_Envio.
        Dim ficheiros = New PessoalMunicipiosService().GetLOGFicheirosGerados(UserHelper.AnoCivilAtivoNaSessao, 0)
        For m = 1 To 12
            ' The loop value is copied so that the lambda in the Where call uses this month's
            ' number.
            Dim mes = m
            DGMeses.Rows.Add(Utils.DaNomeMes(m, False), ficheiros.Where(Function(f) CDate(f.Data_Envio).Month = mes).Count)
            ' All twelve months get a row, even with a count of 0, and the Tag holds the month
            ' number 1 to 12 for the double-click.
            DGMeses.Rows(DGMeses.Rows.Count - 1).Tag = m
        Next
    End Sub

    Private Sub DGMeses_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGMeses.CellDoubleClick
        ' A header double-click reports RowIndex -1 and opens nothing.
        If e.RowIndex < 0 Then Exit Sub
        Dim f As New JLogFicheiro
        f.PopulateForm(UserHelper.AnoCivilAtivoNaSessao, CInt(DGMeses.Rows(e.RowIndex).Tag))
        f.ShowDialog()
    End Sub

End Class

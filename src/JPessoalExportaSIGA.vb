Imports InovarMais.Core

''' <summary>The staff whose data goes to SIGA (eduBOX): every staff member with a tick kept in Pessoal.ExportarParaSIGA.</summary>
Public Class JPessoalExportaSIGA
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGPessoal As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(8, 8), .Size = New Size(600, 300), .AllowUserToAddRows = False}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(528, 315), .Width = 80}

    Public Sub New()
        Text = "Pessoal a exportar para o SIGA"
        ClientSize = New Size(616, 345)
        Controls.AddRange({DGPessoal, btGravar})
    End Sub

    Public Sub PopulateForm()
        ' IFNULL(ExportarParaSIGA, 0) = 1 yields 1 only for people already set to 1 and 0 for null
        ' or any other value. PK_Pessoal is fetched so the save can address each row, and is then
        ' hidden.
        DGPessoal.DataSource = SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(ExportarParaSIGA, 0) = 1 AS Exportar, Numproc AS Processo, Nome, PK_Pessoal FROM Pessoal ORDER BY Nome")
        DGPessoal.Columns("PK_Pessoal").Visible = False
        ' Only the Exportar column stays editable.
        DGPessoal.Columns("Processo").ReadOnly = True
        DGPessoal.Columns("Nome").ReadOnly = True
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' EndEdit commits the tick being edited before the bound table is read.
        DGPessoal.EndEdit()
        ' Every row is written back, changed or not, with one UPDATE per person. The value is the
        ' row's Exportar converted with CBool.
        For Each r As DataRow In CType(DGPessoal.DataSource, DataTable).Rows
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET ExportarParaSIGA = @x WHERE PK_Pessoal = @pk", SQL.Parameter("x", CBool(r("Exportar"))), SQL.Parameter("pk", r("PK_Pessoal")))
        Next
        Close()
    End Sub

End Class

' Stand-in for the shared RGPD log viewer (RGPD_UI.LogsMainViewer): the access-log rows of the RGPD database in a grid, newest first.
Imports System.Windows.Forms
Imports MySqlConnector

Namespace Global.RGPD_UI

    Public Class LogsMainViewer
        Inherits Gizmox.WebGUI.Forms.UserControl

        Public ReadOnly Property Grid As New Gizmox.WebGUI.Forms.DataGridView With {.Name = "dgLogs", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private ReadOnly lblEstado As New Gizmox.WebGUI.Forms.Label With {.Name = "lblEstado", .Dock = DockStyle.Top, .Height = 24}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(lblEstado)
        End Sub

        ''' <summary>Reads the RGPD_Log table of the given database; a database without it shows why in the label.</summary>
        Public Sub Populate(connectionString As String)
            Dim dt As New DataTable
            Try
                Using cn As New MySqlConnection(connectionString), da As New MySqlDataAdapter("SELECT * FROM RGPD_Log ORDER BY Data DESC", cn)
                    da.Fill(dt)
                End Using
                lblEstado.Text = dt.Rows.Count & " registos"
            Catch ex As MySqlException
                lblEstado.Text = ex.Message
            End Try
            Grid.DataSource = dt
        End Sub
    End Class

End Namespace

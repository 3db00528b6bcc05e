''' <summary>
''' The support strip of a menu, shown to the program's own support users only (Inovar_Base): the
''' program's version and the database server it works on, docked at the bottom of the host.
''' </summary>
Public Class PanelInovar
    Inherits Gizmox.WebGUI.Forms.Panel

    Private ReadOnly lblInfo As New Gizmox.WebGUI.Forms.Label With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}

    Public Sub New()
        Height = 20
        Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Controls.Add(lblInfo)
    End Sub

    ''' <summary>Adds the strip to the host when visible is True; otherwise it stays out.</summary>
    Public Sub Init(host As System.Windows.Forms.Control, visivel As Boolean)
        Visible = visivel
        ' A tab control holds tab pages only: the strip goes under it, in its parent.
        If TypeOf host Is System.Windows.Forms.TabControl Then host = host.Parent
        If Not visivel OrElse host.Controls.Contains(Me) Then Exit Sub
        Dim v = My.Application.Info.Version
        Dim servidor = New MySqlConnector.MySqlConnectionStringBuilder(InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.SQL.BdItem.Pessoal)).Server
        lblInfo.Text = "Versão " & v.Major & "." & v.Minor & "." & v.Revision & "  |  Servidor " & servidor
        host.Controls.Add(Me)
    End Sub

End Class

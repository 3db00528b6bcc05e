' Theme subclass that adds no resources or behaviour of its own.
Imports Gizmox.WebGUI.Forms.Skins
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Gateways

Public Class IE11Theme
    Inherits Gizmox.WebGUI.Forms.Skins.Theme
    Private Sub InitializeComponent()
    End Sub

End Class

' Form presets for BaseStyle(Of FormBase). Apply and ForceApply forward to the base versions to
' meet IStyle, and PopUp and PopUp3D are empty, so PopUpMove is the only preset that changes
' anything.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Style


Public Class FormStyler
    Inherits BaseStyle(Of FormBase)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As FormBase)

    End Sub

    Public Overloads Sub Apply(c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub PopUp(ByVal c As FormBase)

    End Sub

    Private Sub PopUp3D(ByVal c As FormBase)

    End Sub
    ''' <summary>
    ''' Gives the form a white, borderless body inside a fixed tool-window frame, centred on the
    ''' screen.
    ''' </summary>
    Private Sub PopUpMove(ByVal c As FormBase)
        CType(c, Control).BackColor = Drawing.Color.White
        CType(c, Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        CType(c, Form).FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        CType(c, Form).StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
    End Sub
End Class

' Styler for UserControlBase, compiled only when INOVARMAIS_MERGE is not defined. It forwards the
' IStyle Apply and ForceApply to the generic base and adds no default styles. Private helpers set
' a header colour or a stretched background image.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Style
Imports System.Drawing
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

#If Not INOVARMAIS_MERGE Then  
Public Class UserControlStyler
    Inherits BaseStyle(Of UserControlBase)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As UserControlBase)

    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub
    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Header(c As UserControlBase)
        ' FromHtml turns the six-digit hex string into a fully opaque colour.
        c.BackColor = System.Drawing.ColorTranslator.FromHtml("#66cc00")
    End Sub
    Private Sub BarraImpressao(c As UserControlBase)
        c.BackgroundImage = MyResources.GetImage(MyResourcesImages.BlueGreen)
        c.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
End Class
#End If

' Panel styler on the generic BaseStyle, compiled only when INOVARMAIS_MERGE is not defined. It
' forwards the IStyle members to the base and adds no default panel styles. Private helpers set a
' background image, its layout and, for some, a fixed size.
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms
#If Not INOVARMAIS_MERGE Then  
Public Class PanelStyler
    Inherits BaseStyle(Of Panel)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As Panel)

    End Sub

    ''' <summary>
    ''' Overloads keeps the base generic members visible. Calls made through IStyle land here and go
    ''' straight to the base.
    ''' </summary>
    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub
    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub


    Private Sub PanelPopUp(c As Panel)
        c.BackgroundImage = MyResources.GetImage(MyResourcesImages.BlueGreen)
        c.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub PanelCC(c As Panel)
        c.BackgroundImage = MyResources.GetImage(MyResourcesImages.cc)
        c.BackgroundImageLayout = ImageLayout.Center
        ' Fixed 31 by 18 size with the image centred rather than stretched.
        c.Height = 18
        c.Width = 31
    End Sub
    Private Sub BtDashnoard(c As Panel)
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Dashboard)
        c.BackgroundImageLayout = ImageLayout.Center
        c.Width = 26
        c.Height = 18
    End Sub

    Private Sub pnlInfo(c As Panel)

        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.information)
        c.BackgroundImageLayout = ImageLayout.Stretch

    End Sub

End Class
#End If

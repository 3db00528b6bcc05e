' Sets the look of Gizmox WebGUI buttons for the BaseStyle(Of Button) class it extends. Each
' private routine takes one Button and sets some of its properties: text, background icon from
' MyResources, image layout, colours, flat style, border and size. None of the routines calls
' another, so each one is a self-contained preset. Apply and ForceApply meet the IStyle interface
' by passing the control straight to the base class. Most presets clear Text so the icon alone
' fills the button, while a few set only colours or the image and leave everything else untouched.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Style


Public Class ButtonStyler
    Inherits BaseStyle(Of Button)
    Implements IStyle

    ''' <summary>
    ''' Overridden with an empty body, so this class adds no default button settings of its own.
    ''' </summary>
    Protected Overrides Sub ApplyDefaultStyles(c As Button)

    End Sub

    ''' <summary>
    ''' Overloads is needed because the base class also has an Apply; this one takes any Control to
    ''' match IStyle and hands it to the base version unchanged.
    ''' </summary>
    Public Overloads Sub Apply(c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    ''' <summary>
    ''' Same forwarding as Apply, for the IStyle ForceApply member.
    ''' </summary>
    Public Overloads Sub ForceApply(c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    ''' <summary>
    ''' Icon-only save preset: empty Text and a centred image make the icon the only content on a
    ''' white background.
    ''' </summary>
    Private Sub BtGravar_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveicon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Puts the caption middle-right, shows blue text on white, and uses layout None so the icon is
    ''' neither centred nor stretched.
    ''' </summary>
    Private Sub BtGravarComTexto_Style(ByVal c As Button)
        c.Text = "Guardar"
        c.TextAlign = Drawing.ContentAlignment.MiddleRight
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveicon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        c.BackColor = Drawing.Color.White
        c.ForeColor = Drawing.Color.Blue
    End Sub

    ''' <summary>
    ''' Same as BtGravar_Style but with the savemini icon.
    ''' </summary>
    Private Sub BtGravarMini_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.savemini)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Same as BtGravarComTexto_Style but with the savemini icon.
    ''' </summary>
    Private Sub BtGravarComIconMini_Style(ByVal c As Button)
        c.Text = "Guardar"
        c.TextAlign = Drawing.ContentAlignment.MiddleRight
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.savemini)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        c.BackColor = Drawing.Color.White
        c.ForeColor = Drawing.Color.Blue
    End Sub

    ''' <summary>
    ''' Fixes the size at 72 by 29 and uses a flat style with no border; AlertGravarGrande sets the
    ''' same 72 by 29 size, so either preset takes up the same space.
    ''' </summary>
    Private Sub BtGravarGrandeInativo(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.GuardarGrandeInativo)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        c.Size = New Drawing.Size(72, 29)
    End Sub

    ''' <summary>
    ''' Changes only text, image, border and size; image layout and flat style keep whatever values
    ''' the button already had.
    ''' </summary>
    Private Sub AlertGravarGrande(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.GuardarGrandeAnimado)
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        c.Size = New Drawing.Size(72, 29)
    End Sub

    ''' <summary>
    ''' Icon-only preset with a centred icon on a white background.
    ''' </summary>
    Private Sub BtConfiguracoes_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.configuracoes)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
    End Sub

    ''' <summary>
    ''' BtAdicionar_Style through BtInfo_Style share one shape: empty text plus a centred icon, with
    ''' no colour, size or border changes.
    ''' </summary>
    Private Sub BtAdicionar_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.add)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtApagar_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.delete)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtOk_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.grayOk)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtOkVerde_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.grayOkVerde)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtEdit_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.edit)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtImprime_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.printer)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub
    Private Sub BtReload_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.reloadIcon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub
    Private Sub BtInfo_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.infoIcon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub


    ''' <summary>
    ''' The three Alert routines change only the image or the colours, and leave text, size, layout
    ''' and every other property as they already were.
    ''' </summary>
    Private Sub AlertGravar(ByVal c As Button)
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.GuardarPequenoAnimado)
    End Sub
    ''' <summary>
    ''' Gives white text on red; the caption and icon are left as they were.
    ''' </summary>
    Private Sub AlertGravarComTexto(ByVal c As Button)
        c.BackColor = System.Drawing.Color.Red
        c.ForeColor = System.Drawing.Color.White
    End Sub
    ''' <summary>
    ''' Same white text as AlertGravarComTexto, but on OrangeRed instead of Red.
    ''' </summary>
    Private Sub AlertGravarOK(ByVal c As Button)
        c.BackColor = System.Drawing.Color.OrangeRed
        c.ForeColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' btn_Zip, AdicionarImagem and btnExcel_Style are icon-only presets that also fix the size at
    ''' 25 by 25.
    ''' </summary>
    Private Sub btn_Zip(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Zip)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Drawing.Size(25, 25)
    End Sub

    Private Sub AdicionarImagem(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.AdicionarImagem)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Drawing.Size(25, 25)
    End Sub

    Private Sub btnExcel_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.excel)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Drawing.Size(25, 25)
    End Sub

    ''' <summary>
    ''' Stretch scales the calendar icon to fill the 20 by 20 button, and the transparent, flat,
    ''' borderless settings leave only the image visible.
    ''' </summary>
    Private Sub BtCalender(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.calendario)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Stretch

        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        c.Size = New Drawing.Size(20, 20)
    End Sub

    ''' <summary>
    ''' BtLeft and BtRight match BtCalender but centre the image instead of stretching it.
    ''' </summary>
    Private Sub BtLeft(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.left)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center

        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        c.Size = New Drawing.Size(20, 20)
    End Sub

    Private Sub BtRight(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.right)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center

        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        c.Size = New Drawing.Size(20, 20)
    End Sub
    ''' <summary>
    ''' A flat style with FlatAppearance.BorderSize 0 removes the flat border; no size is set, so
    ''' the button keeps its current dimensions.
    ''' </summary>
    Private Sub BtSair(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Sair)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.Transparent

        c.CustomStyle = "F"
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.FlatAppearance.BorderSize = 0
    End Sub
    ''' <summary>
    ''' Setting the mouse-over and mouse-down colours to the same value as BackColor keeps the
    ''' button's colour unchanged when hovered or pressed; nothing else is touched.
    ''' </summary>
    Private Sub BtNaBarraPerfil(ByVal c As Button)
        c.FlatAppearance.MouseOverBackColor = Drawing.ColorTranslator.FromHtml("#66cc00")
        c.FlatAppearance.MouseDownBackColor = Drawing.ColorTranslator.FromHtml("#66cc00")
        c.BackColor = Drawing.ColorTranslator.FromHtml("#66cc00")
    End Sub

    ''' <summary>
    ''' Centred icon on a transparent background at 25 by 25.
    ''' </summary>
    Private Sub BtLimpar(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.LimparInformacao)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.Transparent
        c.Size = New Drawing.Size(25, 25)
    End Sub
    ''' <summary>
    ''' BtDescarregar, BtDocCheck_Style, BtDetalhes_Style, BtOpenFile_Style and BtnHistorico share
    ''' the same white, Standard flat style icon preset and differ only in the icon.
    ''' </summary>
    Private Sub BtDescarregar(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.GuardarPequenoCor)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Same flat, transparent, borderless look as BtLeft, but no size is set.
    ''' </summary>
    Private Sub BtConfigurar_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Configurar)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center

        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
    End Sub
    ''' <summary>
    ''' Plain icon-only preset like BtAdicionar_Style.
    ''' </summary>
    Private Sub BtPesquisar(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Pesquisar)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub
    Private Sub BtDocCheck_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.DocCheck1)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    End Sub
    Private Sub BtDetalhes_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Detalhes)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    End Sub
    Private Sub BtOpenFile_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.OpFile)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    End Sub


    Private Sub BtnHistorico(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.Historico)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Like the white icon presets but without setting FlatStyle, so that property keeps its
    ''' current value.
    ''' </summary>
    Private Sub BtNotas_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.listaNotasIcon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Drawing.Color.White
    End Sub


End Class

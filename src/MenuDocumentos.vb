''' <summary>
''' Gestão » Documentos: browsing and searching the documents (FrmDocumentos) and, for
''' administrators, managing them by category (GestorDocumentos).
''' </summary>
Public Class MenuDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

    Private ReadOnly TabDocumentos As New Gizmox.WebGUI.Forms.TabControl With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}

    Public Sub New()
        Controls.Add(TabDocumentos)
    End Sub

    Public Sub PopulateForm()
        ' Clearing first keeps repeated calls from adding duplicate tabs. Each call builds new
        ' FrmDocumentos and GestorDocumentos controls.
        TabDocumentos.TabPages.Clear()
        Adiciona("Consultar", New FrmDocumentos())
        ' The Gerir tab is added only for administrator or Inovar users.
        If UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaInovar Then Adiciona("Gerir", New GestorDocumentos())
    End Sub

    Private Sub Adiciona(titulo As String, c As System.Windows.Forms.Control)
        ' Fill makes the control take up the whole tab page.
        c.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Dim p As New Gizmox.WebGUI.Forms.TabPage With {.Text = titulo}
        p.Controls.Add(c)
        TabDocumentos.TabPages.Add(p)
    End Sub

End Class

''' <summary>Gestão » Filtros: the staff filter page (WebComponent/Filtros.aspx, class Filtros), served by the program's web parts, shown inside the menu.</summary>
Public Class MenuFiltros
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Gestão"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Filtros"
        End Get
    End Property

    Private ReadOnly PaginaFiltros As New Gizmox.WebGUI.Forms.Hosts.AspPageBox With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}

    Public Sub New()
        Controls.Add(PaginaFiltros)
    End Sub

    Public Sub PopulateForm()
        PaginaFiltros.Path = "/WebComponent/Filtros.aspx"
    End Sub

End Class

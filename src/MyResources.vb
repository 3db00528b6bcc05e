Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The program's icons and pictures, by the names of MyResourcesIcons and MyResourcesImages.
''' Each is read from the Resources folder beside the program (Resources\Icons, Resources\Images,
''' under the file name the enum gives); art that is not there is a blank picture, so the
''' screens still open.
''' </summary>
Friend Class MyResources

    Public Shared Function GetIcon(ByVal Icone As MyResourcesIcons) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Return Carrega("Icons", NomeFicheiro(Icone))
    End Function

    Public Shared Function GetImage(ByVal Imagem As MyResourcesImages) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Return Carrega("Images", NomeFicheiro(Imagem))
    End Function

    ''' <summary>The file name written in the value's Description attribute.</summary>
    Private Shared Function NomeFicheiro(ByVal Valor As [Enum]) As String
        Dim Campo = Valor.GetType().GetField(Valor.ToString())
        Dim Descricao = CType(Attribute.GetCustomAttribute(Campo, GetType(DescriptionAttribute)), DescriptionAttribute)
        Return Descricao.Description
    End Function

    Private Shared Function Carrega(ByVal Pasta As String, ByVal Nome As String) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Return New FicheiroDeArte(Path.Combine(Utils.GetPhysicalWebPath(), "Resources", Pasta, Nome))
    End Function

    ''' <summary>A picture file of the Resources folder, read when it is shown.</summary>
    Private Class FicheiroDeArte
        Inherits Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Private ReadOnly Caminho As String

        Public Sub New(ByVal Caminho As String)
            MyBase.New(GetType(MyResources), Path.GetFileName(Caminho))
            Me.Caminho = Caminho
        End Sub

        Protected Overrides Function GetBytes() As Byte()
            Return If(File.Exists(Caminho), File.ReadAllBytes(Caminho), Nothing)
        End Function
    End Class
End Class

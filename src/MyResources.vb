Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The program's icons and pictures, by the names of MyResourcesIcons and MyResourcesImages.
''' Each is read from the Resources folder beside the program (Resources\Icons, Resources\Images,
''' under the file name the enum gives); art that is not there is a blank, transparent picture
''' of the usual size, so the screens still open.
''' </summary>
Friend Class MyResources

    Public Shared Function GetIcon(ByVal Icone As MyResourcesIcons) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Return Carrega("Icons", NomeFicheiro(Icone), 16)
    End Function

    Public Shared Function GetImage(ByVal Imagem As MyResourcesImages) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Return Carrega("Images", NomeFicheiro(Imagem), 100)
    End Function

    ''' <summary>The file name written in the value's Description attribute.</summary>
    Private Shared Function NomeFicheiro(ByVal Valor As [Enum]) As String
        Dim Campo = Valor.GetType().GetField(Valor.ToString())
        Dim Descricao = CType(Attribute.GetCustomAttribute(Campo, GetType(DescriptionAttribute)), DescriptionAttribute)
        Return Descricao.Description
    End Function

    Private Shared Function Carrega(ByVal Pasta As String, ByVal Nome As String, ByVal Lado As Integer) As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
        Dim Caminho As String = Path.Combine(Utils.GetPhysicalWebPath(), "Resources", Pasta, Nome)
        Dim Imagem As Image
        If File.Exists(Caminho) Then
            ' Read into memory, so the file is not held open while the picture is shown.
            Imagem = New Bitmap(New MemoryStream(File.ReadAllBytes(Caminho)))
        Else
            Imagem = New Bitmap(Lado, Lado)
        End If
        Return New Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle(Nome, Imagem)
    End Function
End Class

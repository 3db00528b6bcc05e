' Stand-in for the shared core library's resource reader (InovarMais.Core.EmbeddedResourceLoader).
Imports System.IO
Imports System.Reflection

Namespace Global.InovarMais.Core
    Public Class EmbeddedResourceLoader
        ''' <summary>The text of the calling assembly's embedded resource whose name ends with the given file name.</summary>
        Public Shared Function LoadEmbeddedText(fileName As String) As String
            Dim asm As Assembly = Assembly.GetCallingAssembly()
            Dim name = asm.GetManifestResourceNames().FirstOrDefault(Function(n) n.Equals(fileName, StringComparison.OrdinalIgnoreCase) OrElse n.EndsWith("." & fileName, StringComparison.OrdinalIgnoreCase))
            If name Is Nothing Then Throw New FileNotFoundException("Embedded resource not found: " & fileName, fileName)
            Using reader As New StreamReader(asm.GetManifestResourceStream(name))
                Return reader.ReadToEnd()
            End Using
        End Function
    End Class
End Namespace

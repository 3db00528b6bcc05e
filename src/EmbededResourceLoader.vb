Imports System.Reflection
Imports System.Text
Imports System.IO

Friend Class EmbededResourceLoader

    'Add a text file as an embedded resource to the project
    'Name the file <file_Name>.<file_extention>
    'Set the build action to Embedded Resource
    ' Use the static function LoadEmbeddedText as shown below, with
    ' the full name of the file to retrieve the files contents.
    'VB.NET Example:
    '  Dim strText As String = LoadEmbeddedText("TextAsset.txt")

    Friend Shared Function LoadEmbeddedText(ByVal resourceName As String) As String
        ' Below is the name space, followed by the file name
        ' the file name is case sensitive
        ' Make sure you have the correct namespace and file name.
        Dim currentNameSpace As String = "Pessoal."

        ' GetCallingAssembly searches the assembly that called this method, so the resource must
        ' be embedded there under the "Pessoal." prefix.
        Using stream As Stream = [Assembly].GetCallingAssembly().GetManifestResourceStream(currentNameSpace & resourceName)
            ' If the stream is null most likely the file name is incorrect.
            If stream Is Nothing Then
                ' A missing resource returns an empty string, which callers cannot tell apart from
                ' an empty file.
                Return ""
            End If

            Using textReader As New StreamReader(stream, Encoding.UTF8)
                Return textReader.ReadToEnd()
            End Using
        End Using

    End Function
End Class

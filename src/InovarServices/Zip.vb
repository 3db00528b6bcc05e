Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Namespace Global.InovarServices

    Public Class Zip

        ''' <summary>A zip holding each stream under the name at the same position.</summary>
        Public Shared Function CompressStreamsToByteArray(Streams As List(Of Stream), Nomes As List(Of String)) As Byte()
            Using ms As New MemoryStream
                Using z As New ZipOutputStream(ms)
                    z.IsStreamOwner = False
                    For i = 0 To Streams.Count - 1
                        z.PutNextEntry(New ZipEntry(Nomes(i)) With {.DateTime = Date.Now})
                        Streams(i).Position = 0
                        Streams(i).CopyTo(z)
                        z.CloseEntry()
                    Next
                End Using
                Return ms.ToArray
            End Using
        End Function

        ''' <summary>A zip holding the streams in order, each named by its position and the extension given (".doc" gives 001.doc, 002.doc...).</summary>
        Public Shared Function CompressStreamsToByteArray(Streams As List(Of Stream), Extensao As String) As Byte()
            Return CompressStreamsToByteArray(Streams, Enumerable.Range(1, Streams.Count).Select(Function(i) i.ToString("000") & Extensao).ToList())
        End Function

    End Class

End Namespace

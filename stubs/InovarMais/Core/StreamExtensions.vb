' Stand-in for the shared core library's stream extension AsByteArray (InovarMais.Core.Extensions): the stream's bytes.
Imports System.IO
Imports System.Runtime.CompilerServices

Namespace Global.InovarMais

    Public Module StreamExtensions
        ''' <summary>Everything from the stream's start, as ToByteArray.</summary>
        <Extension>
        Public Function AsByteArray(stream As Stream) As Byte()
            Return stream.ToByteArray()
        End Function
    End Module

End Namespace

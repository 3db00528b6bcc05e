' Stand-in for the shared core library's extension methods (InovarMais.Core.Extensions): the text test the web API's authorization helpers call.
Imports System.Runtime.CompilerServices

Namespace Global.InovarMais.Core.Extensions

    Public Module StringNullOrEmpty
        <Extension>
        Public Function NullOrEmpty(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function
    End Module

End Namespace

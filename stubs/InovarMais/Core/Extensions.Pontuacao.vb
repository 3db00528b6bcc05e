' Stand-in for one more of the shared core library's text extensions (InovarMais.Core.Extensions): the text without its punctuation.
Imports System.Runtime.CompilerServices

Namespace Global.InovarMais.Core.Extensions

    Public Module StringPontuacao
        ''' <summary>The text without its punctuation marks: "Banco, S.A." gives "Banco SA".</summary>
        <Extension>
        Public Function StripPonctuation(value As String) As String
            If value Is Nothing Then Return Nothing
            Return New String(value.Where(Function(c) Not Char.IsPunctuation(c)).ToArray())
        End Function
    End Module

End Namespace

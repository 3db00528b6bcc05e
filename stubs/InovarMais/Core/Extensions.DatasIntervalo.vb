' Stand-in for one more of the shared core library's date extensions (InovarMais.Core.Extensions): a date inside a range.
Imports System.Runtime.CompilerServices

Namespace Global.InovarMais.Core.Extensions

    Public Module DatasIntervalo
        ''' <summary>True when the date lies from Inicio to Fim, both days included.</summary>
        <Extension>
        Public Function IsBetween(value As Date, Inicio As Date, Fim As Date) As Boolean
            Return value >= Inicio AndAlso value <= Fim
        End Function
    End Module

End Namespace

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The funding sources (fontes de financiamento) a salary is paid from: 111 the State budget, 123 the State budget for the theoretical/training activities, 242 and 243 own and EU revenue.</summary>
    Public Class FFService

        Public Shared Function GetFF_111(Ano As Integer, NIFEscola As String) As String
            Return 111
        End Function

        Public Shared Function GetFF_123(Ano As Integer, Mes As Integer, NIFEscola As String) As String
            Return 123
        End Function

        Public Shared Function GetFF_243(Ano As Integer, Optional NIFEscola As String = "") As String
            Return 243
        End Function

    End Class

End Namespace

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The budget activities (actividades) a salary is booked under: 190 general, 191 teaching of the school's network, 197, 198 and 199 the other programmes.</summary>
    Partial Public Class ActivService

        Public Shared Function GetAtiv_190(Ano As Integer) As Integer
            Return 190
        End Function

        Public Shared Function GetAtiv_191(Ano As Integer, NIFEscola As String) As Integer
            Return 191
        End Function

        Public Shared Function GetAtiv_197(Ano As Integer) As Integer
            Return 197
        End Function

        Public Shared Function GetAtiv_198(Ano As Integer) As Integer
            Return 198
        End Function

        Public Shared Function GetAtiv_199(Ano As Integer) As Integer
            Return 199
        End Function

    End Class

End Namespace

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The other activities a payroll sheet's rubric is booked under: 192, 957 and 519.</summary>
    Partial Public Class ActivService

        Public Shared Function GetAtiv_192(Ano As Integer, NIFEscola As String) As Integer
            Return 192
        End Function

        Public Shared Function GetAtiv_957() As Integer
            Return 957
        End Function

        Public Shared Function GetAtiv_519(Ano As Integer) As Integer
            Return 519
        End Function

    End Class

End Namespace

Namespace Global.InovarServices

    ''' <summary>The result of a check or a fetch: whether it is valid, its message and the object it produced.</summary>
    Public Class ValidationResult(Of T)
        Public Property IsValid As Boolean
        Public Property Message As String
        Public Property ResultObject As T

        Public Shared Function ValidResult(resultObject As T) As ValidationResult(Of T)
            Return New ValidationResult(Of T) With {.IsValid = True, .Message = String.Empty, .ResultObject = resultObject}
        End Function

        Public Shared Function NotValidResult(message As String, resultObject As T) As ValidationResult(Of T)
            Return New ValidationResult(Of T) With {.IsValid = False, .Message = message, .ResultObject = resultObject}
        End Function
    End Class

End Namespace

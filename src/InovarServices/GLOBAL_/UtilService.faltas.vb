Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>A date from dd-MM-yyyy text (or a date).</summary>
        Public Shared Function CDateMinha(Data As Object) As Date
            If TypeOf Data Is Date Then Return CDate(Data)
            Dim d = Pessoal.FaltasService.LeData(CStr(Data))
            If d Is Nothing Then Throw New InvalidCastException("Data inválida: '" & CStr(Data) & "'")
            Return CDate(d)
        End Function

    End Class

End Namespace

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>A date from dd-MM-yyyy text (or a date).</summary>
        Public Shared Function CDateMinha(Data As Object) As Date
            If TypeOf Data Is Date Then Return CDate(Data)
            Dim d = Pessoal.FaltasService.LeData(CStr(Data))
            If d Is Nothing Then Throw New InvalidCastException("Data inválida: '" & CStr(Data) & "'")
            Return CDate(d)
        End Function

        ''' <summary>Who made a change, as the log columns keep it: "user (ip)", cut to the column's size.</summary>
        Public Shared Function BuildBySubSonic(Utilizador As String, IP As String, Tamanho As Integer) As String
            Dim s = If(Trim(IP) = "" OrElse Utilizador.Contains("(" & IP & ")"), Utilizador, Utilizador & " (" & IP & ")")
            Return If(s.Length > Tamanho, s.Substring(0, Tamanho), s)
        End Function

    End Class

End Namespace

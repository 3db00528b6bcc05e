Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>True when the text is a time of day as hh:mm (00:00 to 23:59).</summary>
        Public Function EHora(Texto As String) As Boolean
            Dim t As Date
            Return Texto IsNot Nothing AndAlso Date.TryParseExact(Texto.Trim, {"H:mm", "HH:mm"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, t)
        End Function

    End Class

End Namespace

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>The decimal separator of the culture the program runs in.</summary>
        Public Shared Function DaCaracterSeparadorDecimal() As String
            Return Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End Function

    End Class

End Namespace

Partial Public Class Utils

    ''' <summary>A number typed with a decimal comma or point ("1,5" or "1.5"), whatever the current culture.</summary>
    Public Shared Function CDblMinha(ByVal Valor As Object) As Double
        If TypeOf Valor Is Double Then Return CDbl(Valor)
        Return Double.Parse(Trim(CStr(Valor)).Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture)
    End Function

End Class

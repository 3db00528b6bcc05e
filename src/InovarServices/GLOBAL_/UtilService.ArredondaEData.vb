Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>Rounds to the given decimal places, a half away from zero (1.005 € gives 1.01 €, -2.5 gives -3).</summary>
        Public Shared Function Arredonda(Valor As Double, CasasDecimais As Integer) As Double
            Return CDbl(Math.Round(CDec(Valor), CasasDecimais, MidpointRounding.AwayFromZero))
        End Function

        Public Shared Function Arredonda(Valor As String, CasasDecimais As Integer) As Double
            Return Arredonda(CDbl(Valor), CasasDecimais)
        End Function

        Public Shared Function Arredonda(Valor As Decimal, CasasDecimais As Integer) As Decimal
            Return Math.Round(Valor, CasasDecimais, MidpointRounding.AwayFromZero)
        End Function

        ''' <summary>True when the text is a date written dd-MM-yyyy (or dd/MM/yyyy).</summary>
        Public Function EData(Texto As String) As Boolean
            Dim d As Date
            Return Date.TryParseExact(Trim(Texto), {"dd-MM-yyyy", "dd/MM/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
        End Function

    End Class

End Namespace

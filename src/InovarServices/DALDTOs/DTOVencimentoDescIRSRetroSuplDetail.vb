Namespace Global.InovarServices.DALDTOs

    ''' <summary>The supplementary IRS of one earlier month recomputed for retroactive pay.</summary>
    Public Class DTOVencimentoDescIRSRetroSuplDetail

        ''' <summary>
        ''' Each row is one earlier month: a key, the month number, the month name (which starts
        ''' empty) and the _FF number.
        ''' </summary>
        Public Property _PKVencDescIRSRetroSuplDetail As Integer
        Public Property _Mes As Integer
        Public Property _NomeMes As String = ""
        Public Property _FF As Integer
        ''' <summary>
        ''' Every IRS figure is a pair of initial and final values, for ordinary pay, holiday,
        ''' Christmas and pensions. That makes eight Doubles per month.
        ''' </summary>
        Public Property _ValorIRSInicial As Double
        Public Property _ValorIRSFinal As Double
        Public Property _ValorIRSFeriasInicial As Double
        Public Property _ValorIRSFeriasFinal As Double
        Public Property _ValorIRSNatalInicial As Double
        Public Property _ValorIRSNatalFinal As Double
        Public Property _ValorIRSPensoesInicial As Double
        Public Property _ValorIRSPensoesFinal As Double

    End Class

End Namespace

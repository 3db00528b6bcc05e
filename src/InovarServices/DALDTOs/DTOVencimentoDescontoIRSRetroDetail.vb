Namespace Global.InovarServices.DALDTOs

    ''' <summary>The IRS of one earlier month recomputed for retroactive pay.</summary>
    Public Class DTOVencimentoDescontoIRSRetroDetail

        ''' <summary>
        ''' _PKVencimentoDescIRSRetroDetail keys this detail line; _FF is a plain Integer with
        ''' nothing here to say what its values mean.
        ''' </summary>
        Public Property _PKVencimentoDescIRSRetroDetail As Integer
        Public Property _Mes As Integer
        Public Property _NomeMes As String = ""
        Public Property _FF As Integer
        ''' <summary>
        ''' The IRS values come in Inicial/Final pairs, and the Pensoes pair is kept apart from the
        ''' main pair.
        ''' </summary>
        Public Property _ValorIRSInicial As Double
        Public Property _ValorIRSFinal As Double
        Public Property _ValorIRSPensoesInicial As Double
        Public Property _ValorIRSPensoesFinal As Double

    End Class

End Namespace

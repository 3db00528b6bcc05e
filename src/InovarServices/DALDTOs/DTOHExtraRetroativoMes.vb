Namespace Global.InovarServices.DALDTOs

    ''' <summary>Overtime retroactives of one earlier month.</summary>
    Public Class DTOHExtraRetroativoMes

        ''' <summary>
        ''' The three keys and the hour counts below are only stored: CalculaTotais reads none of
        ''' them, so whoever fills the object must set the four retroactive amounts itself before
        ''' calling it.
        ''' </summary>
        Public Property _PKVencHoraExtraRetroativo As Integer
        Public Property _AnoRetroativo As Integer
        Public Property _MesRetroativo As Integer
        Public Property _NomeMesRetroativo As String = ""
        Public Property _IndiceAnterior As Integer
        Public Property _VencAtual As Double
        ''' <summary>
        ''' No member relates _NumHoras to the sixteen hour fields that follow, and none of those
        ''' fields is turned into money here.
        ''' </summary>
        Public Property _NumHoras As Double
        Public Property _Horas1DL As Double
        Public Property _Horas2DL As Double
        Public Property _Horas1NL As Double
        Public Property _Horas2NL As Double
        Public Property _Horas1DNL As Double
        Public Property _Horas2DNL As Double
        Public Property _Horas1NNL As Double
        Public Property _Horas2NNL As Double
        Public Property _Horas1DLR As Double
        Public Property _Horas2DLR As Double
        Public Property _Horas1NLR As Double
        Public Property _Horas2NLR As Double
        Public Property _Horas1DNLR As Double
        Public Property _Horas2DNLR As Double
        Public Property _Horas1NNLR As Double
        Public Property _Horas2NNLR As Double
        Public Property _RetroativoDiurnas As Double
        Public Property _RetroativoNoturnas As Double
        Public Property _RetroativoDiurnasAA As Double
        Public Property _RetroativoNoturnasAA As Double
        ''' <summary>
        ''' _ValorRecebido takes no part in CalculaTotais, so the retroactive total is not reduced
        ''' by what was already received.
        ''' </summary>
        Public Property _ValorRecebido As Double
        Public Property _ValorRetroativo As Double

        ''' <summary>The month's retroactive: day and night overtime of this year and of earlier years.</summary>
        Public Sub CalculaTotais()
            ' The result is overwritten on each call from the four amounts alone. For example,
            ' 12.341 + 3.1 + 0 + 0 = 15.441 is rounded to two places, giving 15.44.
            _ValorRetroativo = GLOBAL_.UtilService.Arredonda(_RetroativoDiurnas + _RetroativoNoturnas + _RetroativoDiurnasAA + _RetroativoNoturnasAA, 2)
        End Sub

    End Class

End Namespace

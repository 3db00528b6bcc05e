Namespace Global.InovarServices.DALDTOs

    ''' <summary>One month of base-pay retroactives (pay-position or hours change).</summary>
    Public Class DTOVencBaseRetroactivo

        ''' <summary>
        ''' Mes_Retroactivo is a whole month number, while Meses_Retroactivo is a Double count
        ''' beside it, so a month number and a possibly fractional number of months are kept apart.
        ''' </summary>
        Public Property Mes_Retroactivo As Integer
        Public Property Meses_Retroactivo As Double
        Public Property Dias_Retroactivo As Double
        ''' <summary>
        ''' The pay-position part of a month is an old and a current index, both integers, with
        ''' their money values as Doubles and the difference stored next to them.
        ''' </summary>
        Public Property Indice_Anterior As Integer
        Public Property Indice_Actual As Integer
        Public Property Valor_IndiceAnterior As Double
        Public Property Valor_IndiceActual As Double
        Public Property Diferenca_Indices As Double
        ''' <summary>
        ''' The schedule part follows the same shape as the index part: previous and current
        ''' schedule, hours and values, then their difference and the days it covers.
        ''' </summary>
        Public Property Horario_Anterior As Double
        Public Property Horario_Actual As Double
        Public Property Horas_Anteriores As Double
        Public Property Horas_Actuais As Double
        Public Property Valor_HorasAnterior As Double
        Public Property Valor_HorasActual As Double
        Public Property Diferenca_Horario As Double
        Public Property Dias_Horario As Double
        ''' <summary>
        ''' The three effective dates are strings that start empty, so an unset date reads as an
        ''' empty string and never as Nothing.
        ''' </summary>
        Public Property Data_Horario As String = ""
        Public Property Data_Dias As String = ""
        Public Property Data_Meses As String = ""
        Public Property Valor_Dias As Double
        Public Property Valor_Meses As Double
        Public Property Valor_Fixo As Double
        Public Property Previsto_Dias As Double
        Public Property Previsto_Meses As Double
        Public Property Previsto_Total As Double
        Public Property Total_AlteracaoHorario As Double
        Public Property Total_RetroactivoMes As Double
        Public Property Vencimento_Mes As Double
        ''' <summary>
        ''' IRS for the month is kept as three figures side by side: the amount to discount, the
        ''' amount already discounted and their difference.
        ''' </summary>
        Public Property IRS_ADescontar As Double
        Public Property IRS_Descontado As Double
        Public Property IRS_Diferenca As Double
        ''' <summary>
        ''' The sign is kept in its own Boolean beside the amounts, and it starts False like every
        ''' other field until set.
        ''' </summary>
        Public Property Sinal_Positivo As Boolean
        Public Property _TaxaIRSAplicadaRetroativo As Double
        Public Property _ValorAltPosicRemuneratoria As Double

    End Class

End Namespace

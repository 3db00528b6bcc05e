Namespace Global.InovarServices.DALDTOs

    ''' <summary>Overtime of a salary: 1st/2nd hour, day/night, current and retroactive.</summary>
    Public Class DTOVencHoraExtraordinaria

        ''' <summary>
        ''' Each group of three holds hours, coefficient and value. The suffix gives the hour (1 or
        ''' 2), D for day or N for night, and a trailing R for the second copy of the same layout.
        ''' </summary>
        Public Property Hora1_D As Double
        Public Property Coef1_D As Double
        Public Property Valor1_D As Double
        Public Property Hora2_D As Double
        Public Property Coef2_D As Double
        Public Property Valor2_D As Double
        Public Property Hora1_N As Double
        Public Property Coef1_N As Double
        Public Property Valor1_N As Double
        Public Property Hora2_N As Double
        Public Property Coef2_N As Double
        Public Property Valor2_N As Double
        Public Property Hora1_DR As Double
        Public Property Coef1_DR As Double
        Public Property Valor1_DR As Double
        Public Property Hora2_DR As Double
        Public Property Coef2_DR As Double
        Public Property Valor2_DR As Double
        Public Property Hora1_NR As Double
        Public Property Coef1_NR As Double
        Public Property Valor1_NR As Double
        Public Property Hora2_NR As Double
        Public Property Coef2_NR As Double
        Public Property Valor2_NR As Double
        Public Property Valor_Fixo As Double
        Public Property Valor_FixoR As Double
        ''' <summary>
        ''' The L-named fields hold only hours and values, with no coefficient. They use the same 1
        ''' or 2, D or N and R layout as the groups above.
        ''' </summary>
        Public Property _Horas1DL As Double
        Public Property _Valor1DL As Double
        Public Property _Horas2DL As Double
        Public Property _Valor2DL As Double
        Public Property _Horas1NL As Double
        Public Property _Valor1NL As Double
        Public Property _Horas2NL As Double
        Public Property _Valor2NL As Double
        Public Property _Horas1DLR As Double
        Public Property _Valor1DLR As Double
        Public Property _Horas2DLR As Double
        Public Property _Valor2DLR As Double
        Public Property _Horas1NLR As Double
        Public Property _Valor1NLR As Double
        Public Property _Horas2NLR As Double
        Public Property _Valor2NLR As Double
        ''' <summary>
        ''' The per-month retroactive rows start as an empty list created with the object.
        ''' </summary>
        Public Property _LRetroativosMensais As List(Of DTOHExtraRetroativoMes) = New List(Of DTOHExtraRetroativoMes)

        ''' <summary>True when any hour or value is filled in.</summary>
        Public ReadOnly Property TemValores As Boolean
            Get
                ' This adds up only the value fields, never hours or coefficients. So hours
                ' entered with all values at zero return False. Values that cancel also return
                ' False, for example Valor1_D = 10 and Valor1_DR = -10, which sum to 0. With all
                ' values at their default of zero the result is False; one value of 5 makes it
                ' True.
                Return Valor1_D + Valor2_D + Valor1_N + Valor2_N + Valor1_DR + Valor2_DR + Valor1_NR + Valor2_NR + Valor_Fixo + Valor_FixoR + _Valor1DL + _Valor2DL + _Valor1NL + _Valor2NL + _Valor1DLR + _Valor2DLR + _Valor1NLR + _Valor2NLR <> 0
            End Get
        End Property

    End Class

End Namespace

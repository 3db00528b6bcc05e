Namespace Global.InovarServices.DALDTOs

    ''' <summary>Parental-leave subsidy of a run of days at one rate.</summary>
    Public Class DTOParentalidadeDias

        ''' <summary>
        ''' FK_VencimentoParentalidade is the same link that DTOParentalidadeMeses carries, so a
        ''' record's days and months share it.
        ''' </summary>
        Public Property PK_ParentalidadeDias As Integer
        Public Property FK_VencimentoParentalidade As Integer
        Public Property Tipo_Subsidio As Integer
        ''' <summary>
        ''' The number of days is a Double, so fractional days can be stored.
        ''' </summary>
        Public Property Numero_Dias As Double
        Public Property Valor_Bruto As Double
        Public Property Valor_Vencimento As Double
        ''' <summary>
        ''' The rate and Valor_Iliquido are stored as given; no member derives the net value from
        ''' the days, the gross value or the rate.
        ''' </summary>
        Public Property Taxa_Subsidio As Double
        Public Property Valor_Iliquido As Double

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters follow the declaration order above, and each is assigned through Me.
        ''' because it shares its property's name.
        ''' </summary>
        Public Sub New(PK_ParentalidadeDias As Integer, FK_VencimentoParentalidade As Integer, Tipo_Subsidio As Integer, Numero_Dias As Double, Valor_Bruto As Double, Valor_Vencimento As Double, Taxa_Subsidio As Double, Valor_Iliquido As Double)
            Me.PK_ParentalidadeDias = PK_ParentalidadeDias : Me.FK_VencimentoParentalidade = FK_VencimentoParentalidade : Me.Tipo_Subsidio = Tipo_Subsidio : Me.Numero_Dias = Numero_Dias
            Me.Valor_Bruto = Valor_Bruto : Me.Valor_Vencimento = Valor_Vencimento : Me.Taxa_Subsidio = Taxa_Subsidio : Me.Valor_Iliquido = Valor_Iliquido
        End Sub

    End Class

End Namespace

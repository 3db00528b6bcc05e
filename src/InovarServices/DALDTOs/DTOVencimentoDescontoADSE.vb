Namespace Global.InovarServices.DALDTOs

    ''' <summary>One line of the ADSE deduction (the month it refers to): the pay it falls on, the rate and the value.</summary>
    Public Class DTOVencimentoDescontoADSE

        Public Property AnoMes_Referencia As String = ""
        Public Property Incidencia As Double
        Public Property Taxa As Double
        Public Property Valor_Desconto As Double

    End Class

End Namespace

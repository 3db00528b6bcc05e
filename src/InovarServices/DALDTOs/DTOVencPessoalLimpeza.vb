Namespace Global.InovarServices.DALDTOs

    ''' <summary>Part-time cleaning staff pay: hours times the hourly rate.</summary>
    Public Class DTOVencPessoalLimpeza

        Public Property Numero_Horas As Double
        Public Property Valor_Hora As Double
        Public Property Valor_Total As Double
        Public Property Retroactivo_Ano As Double
        Public Property Retroactivo_AnosAnteriores As Double

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>Night-work allowance of a salary.</summary>
    Public Class DTOVencTrabalhoNocturno

        ''' <summary>
        ''' Night hours are held beside the full schedule. All five fields are Doubles that start at
        ''' zero.
        ''' </summary>
        Public Property Numero_Horas As Double
        Public Property Horario_Completo As Double
        Public Property ValorTotal_Horario As Double
        Public Property Valor_Retroactivo As Double
        Public Property Valor_RetroactivoR As Double

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>Meal allowance of a salary: working days, days lost through absences, retroactives.</summary>
    Public Class DTOVencSubsidioRefeicao

        ''' <summary>
        ''' Working days and absence days are Doubles, so part days can be held. The absences
        ''' themselves go into Lista_Faltas, which starts empty.
        ''' </summary>
        Public Property Dias_Uteis As Double
        Public Property Dias_Faltas As Double
        Public Property Lista_Faltas As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        ''' <summary>
        ''' The value of all days, the value of the absences and the value of days minus absences
        ''' are stored side by side, not worked out here.
        ''' </summary>
        Public Property ValorTotal_Dias As Double
        Public Property ValorTotal_Faltas As Double
        Public Property ValorDias_MenosFaltas As Double
        Public Property DiasR_CorrenteAno As Double
        Public Property TotalR_CorrenteAno As Double
        Public Property DiasR_AnosAnteriores As Double
        Public Property ValorR_AnosAnteriores As Double
        ''' <summary>
        ''' The Actualizacao group records an update for a number of days: old and new value, their
        ''' difference and the total.
        ''' </summary>
        Public Property Actualizacao_Dias As Double
        Public Property Actualizacao_ValorAnterior As Double
        Public Property Actualizacao_ValorActual As Double
        Public Property Actualizacao_Diferenca As Double
        Public Property Actualizacao_Total As Double
        Public Property _ValorDiarioMultiMoeda As Double

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>The school's general payroll values of a year (TabGerais): meal allowance per day, cash-handling allowance and its IRS-exempt part, the pay of position 100 (teaching, non-teaching, overtime), full-time weekly hours, overtime coefficients and the single-parent family increase.</summary>
    Public Class DTOTabelaDadosGeraisVenc

        Public Property Subsidio_Refeicao As Double
        Public Property Valor_AbonoFalhas As Double
        Public Property AbonoFalhas_ValorIsencaoIRS As Double
        Public Property Indice100_Docentes As Double
        Public Property Indice100_NDocentes As Double
        Public Property Indice100_HorasExtras As Double
        Public Property Horario_Docente As Double
        Public Property _HorarioNaoDocente As Double
        Public Property CoefD_1Diurno As Double
        Public Property CoefD_2Diurno As Double
        Public Property CoefD_1Nocturno As Double
        Public Property CoefD_2Nocturno As Double
        Public Property CoefND_1Diurno As Double
        Public Property CoefND_2Diurno As Double
        Public Property CoefND_1Nocturno As Double
        Public Property CoefND_2Nocturno As Double
        Public Property Familias_Monoparentais As Double

    End Class

End Namespace

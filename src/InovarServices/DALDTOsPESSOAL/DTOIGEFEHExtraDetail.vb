Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A month of overtime retroactives (IGEFE): pay position, hours, funding source, base pay, coefficient, what was paid, what was due and the difference.</summary>
    Public Class DTOIGEFEHExtraDetail
        Public Property _Ano As Integer
        Public Property _Mes As Integer
        Public Property _Indice As Integer
        Public Property _HorarioSemanal As Double
        Public Property _FF As Integer
        Public Property _VencBase As Double
        Public Property _Coeficiente As Double
        Public Property _Classificacao As String = ""
        Public Property _ValorPago As Double
        Public Property _ValorCorreto As Double
        Public Property _ValorHorasExtras As Double
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A service period's share in a teacher's frozen-time recovery: the period, its timetable and how its days were worked out.</summary>
    Public Class DTOTempoServicoCongDetalhe
        Public Property _AnoLetivo As String = ""
        Public Property _Escola As String = ""
        Public Property _Inicio As Date
        Public Property _Termo As String = ""
        Public Property _HorarioSemanal As Double
        Public Property _HorarioCompleto As Double
        Public Property _Antiguidade As Integer
        Public Property _DecorridoInicial As Integer
        Public Property _DecorridoCalculado As Integer
        Public Property _Progressao As Integer
        Public Property _CalculoFinal As Double
    End Class

End Namespace

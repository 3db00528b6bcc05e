Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member's current service record (PessoalTempoServico): full-time hours, the hours on each funding source (111, 123, 242) and the base pay's share of each.</summary>
    Public Class DTORegistoBiograficoHorasFF
        Public Property _PKRegistoBiografico As Integer
        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Docente As Boolean
        Public Property _Indice As Integer
        Public Property _VencimentoBase As Double
        Public Property _HorarioCompleto As Integer
        Public Property _FF111Horas As Integer
        Public Property _FF111VencBase As Double
        Public Property _FF123Horas As Integer
        Public Property _FF123VencBase As Double
        Public Property _FF242Horas As Integer
        Public Property _FF242VencBase As Double
    End Class

End Namespace

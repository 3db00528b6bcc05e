Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A teacher's frozen-time recovery in its two periods: the days recovered and how they were worked out.</summary>
    Public Class DTOTempoServicoCongelamento
        Public Property _PKPessoal As Integer
        Public Property _Processo As Integer
        Public Property _Nome As String = ""
        Public Property _ValorP1 As Integer
        Public Property _ValorP2 As Integer
        Public Property _DetalheP1 As New List(Of DTOTempoServicoCongDetalhe)
        Public Property _DetalheP2 As New List(Of DTOTempoServicoCongDetalhe)
    End Class

End Namespace

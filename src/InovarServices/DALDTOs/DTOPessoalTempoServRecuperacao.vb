Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' The frozen-time recovery of a teacher (TabTempoServico): days of the two freezing periods, transition and
    ''' art. 74 days, how they were worked out, the options that decide them, and up to four staged progressions.
    ''' </summary>
    Public Class DTOPessoalTempoServRecuperacao
        Public Property PK_PessoalTempoServRecuperacao As Integer
        Public Property _NumDias1P As Integer
        Public Property _NumDias2P As Integer
        Public Property _NumDiasTrans As Integer
        Public Property _NumDiasArt74 As Integer
        Public Property _CalculoCongelamento1P As Integer
        Public Property _CalculoCongelamento2P As Integer
        Public Property _BeneficiaDL74 As Boolean
        Public Property _FormacaoB18002577F As Boolean
        Public Property _CumpreModuloArt37ECD As Boolean
        Public Property _DiasRemanConcReposicao As Integer
        Public Property _DiasEmListaProg57Esc As Integer
        Public Property _DiasNaoUtilDescong As Integer
        Public Property _DataB18002577F As String = ""
        Public Property _TSProg1TData As String = ""
        Public Property _TSProg1TIndice As String = ""
        Public Property _TSProg1TDias As Integer
        Public Property _TSProg2TData As String = ""
        Public Property _TSProg2TIndice As String = ""
        Public Property _TSProg2TDias As Integer
        Public Property _TSProg3TData As String = ""
        Public Property _TSProg3TIndice As String = ""
        Public Property _TSProg3TDias As Integer
        Public Property _TSProg4TData As String = ""
        Public Property _TSProg4TIndice As String = ""
        Public Property _TSProg4TDias As Integer
    End Class

End Namespace

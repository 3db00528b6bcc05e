Namespace Global.InovarServices.DALDTOs

    ''' <summary>A performance evaluation of a staff member (table PessoalAvaliacaoDesempenho).</summary>
    Public Class DTOPessoalAvalDesempenho
        Public Property _PKPessoalAvalDesempenho As Integer
        Public Property _AnoLetivo As String = ""
        Public Property _CodAvaliacao As Integer
        Public Property _AvaliacaoQuantitativa As Double
        Public Property _DataAvaliacao As String = ""
        Public Property _EscalaoAtual As String = ""
    End Class

End Namespace

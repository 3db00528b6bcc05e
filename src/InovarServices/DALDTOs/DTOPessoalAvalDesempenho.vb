Namespace Global.InovarServices.DALDTOs

    ''' <summary>A performance evaluation of a staff member (table PessoalAvaliacaoDesempenho): school year, grade, mark, date, the step it was in and the step it lets the teacher move to.</summary>
    Public Class DTOPessoalAvalDesempenho
        Public Property _PKPessoalAvalDesempenho As Integer
        Public Property _AnoLetivo As Integer
        Public Property _CodAvaliacao As Integer
        Public Property _Avaliacao As String = ""
        Public Property _AvaliacaoQuantitativa As Double
        Public Property _DataAvaliacao As Date = Date.Today
        Public Property _EscalaoAtual As String = ""
        ''' <summary>The steps (index) the evaluation lets the teacher move to, each with its date (table PessoalAvalDesempenhoMobilizaEsc).</summary>
        Public Property _MobilizaEscalao As New List(Of DTOPessoalAvalDesempenhoMobilizaEsc)
        ''' <summary>The grade's text (_Avaliacao).</summary>
        Public ReadOnly Property _DescricaoAvaliacao As String
            Get
                Return _Avaliacao
            End Get
        End Property
    End Class

End Namespace

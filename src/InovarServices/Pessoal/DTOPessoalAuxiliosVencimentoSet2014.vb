Namespace Global.InovarServices.Pessoal

    ''' <summary>The September 2014 retroactives of one person's salary: each allowance group's total and the part of it the salary-reduction rate took.</summary>
    Public Class DTOPessoalAuxiliosVencimentoSet2014

        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _FF As Integer
        Public Property _JaAplicouRetroativos As Boolean
        Public Property _TotalVencimento As Double
        Public Property _TotalVencimentoRetroativo As Double
        Public Property _TotalDoenca As Double
        Public Property _TotalDoencaRetroativo As Double
        Public Property _TotalSFN As Double
        Public Property _TotalSFNRetroativo As Double
        Public Property _TotalSuplementos As Double
        Public Property _TotalSuplementosRetroativo As Double
        Public Property _TotalGratificacao As Double
        Public Property _TotalGratificacaoRetroativo As Double

    End Class

End Namespace

Namespace WebAPI
''' <summary>
''' Dashboard data holder: the counters are integers and the yearly totals are Doubles, and no value
''' is computed or cross-checked here.
''' </summary>
Public Class DadosPessoalDash
    Public Property PessoalND As Integer
    Public Property PessoalD As Integer
    Public Property FaltasNaoRegistadas As Integer
    Public Property FaltasInjustificadas As Integer
    Public Property FaltasPorDarDespacho As Integer
    Public Property FaltasNaoJustificadas As Integer
    Public Property TotalFaltas As Integer
    Public Property TotalReceitaAno As Double
    Public Property TotalDespesaAno As Double
End Class
End Namespace

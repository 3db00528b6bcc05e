Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A bracket of the IRT table (TabIRT): from/to, the fixed amount, the rate on the excess over a value.</summary>
    Public Class DTOTabelaIRT
        Public Property _Escalao As Integer
        Public Property _LimiteDe As Double
        Public Property _LimiteAte As Double
        Public Property _TipoParcela As String = ""
        Public Property _ValorParcela As Double
        Public Property _Taxa As Double
        Public Property _TipoExcesso As String = ""
        Public Property _ValorExcesso As Double
    End Class

End Namespace

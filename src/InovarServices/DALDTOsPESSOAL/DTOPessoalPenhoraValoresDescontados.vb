Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A month of pay (or -1: accumulated) and the amount of a garnishment discounted from it; a manual one has its own key.</summary>
    Public Class DTOPessoalPenhoraValoresDescontados
        Public Property _PKPessoalPenhorValoresManuais As Integer
        Public Property _AnoVencimento As Integer
        Public Property _AnoVencimentoTexto As String = ""
        Public Property _MesVencimento As Integer
        Public Property _MesVencimentoTexto As String = ""
        Public Property _ValorVencimentoPenhora As Double
    End Class

End Namespace

Namespace Global.InovarServices.Pessoal

    ''' <summary>One person's November 2024 salary with the September/October 2024 IRS correction: the IRS, deductions, net pay and bank transfer before and after it.</summary>
    Public Class DTOPessoalCorrIRSSetOut2024

        Public Property _PKVencimento As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _DescontoIRSAtual As Double
        Public Property _DescontoIRSCorrigido As Double
        Public Property _TotalDescontosAtual As Double
        Public Property _TotalDescontosCorrigido As Double
        Public Property _TotalVencimentoAtual As Double
        Public Property _TotalVencimentoCorrigido As Double
        Public Property _ValorSepa As Double
        Public Property _UltimaAlteracaoVencimento As Date
        Public Property _JaAplicouCorrecao As Boolean

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One worker's line of the month's bank transfer file of a multi-currency school: the worker, the account paid into, the currency and the amount (as saved, and as the saved salary now gives it).</summary>
    Public Class DTOLinhaFicheiroBancoMultiMoeda
        Public Property _PKLinhaFicheiro As Integer
        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _NomeFuncionario As String = ""
        Public Property _NIFFuncionario As String = ""
        Public Property _IBANFuncionario As String = ""
        Public Property _BICSWIFTFuncionario As String = ""
        Public Property _Moeda As String = ""
        Public Property _ValorReceber As Double
        Public Property _ValorReceberAtual As Double
    End Class

End Namespace

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The worker's account of a currency: EURO is the record's IBAN, the school's other currency its multi-currency IBAN.</summary>
        Public Sub ActualizaIBANFuncionarioMultiMoeda(IDFuncionario As Integer, IBAN As String, Moeda As String, LogUtilizador As String)
            If Moeda = "EURO" Then ActualizaIBANFuncionario(IDFuncionario, IBAN, LogUtilizador) Else ActualizaContaFuncionario(IDFuncionario, "_IBANMultiMoeda", IBAN)
        End Sub

        Public Sub ActualizaBICSWIFTFuncionarioMultiMoeda(IDFuncionario As Integer, BICSWIFT As String, Moeda As String, LogUtilizador As String)
            If Moeda = "EURO" Then ActualizaBICSWIFTFuncionario(IDFuncionario, BICSWIFT, LogUtilizador) Else ActualizaContaFuncionario(IDFuncionario, "_BICSWIFTMultiMoeda", BICSWIFT)
        End Sub

    End Class

End Namespace

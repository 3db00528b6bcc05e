Namespace Global.InovarServices.DALDTOs

    ''' <summary>A line of the month's bank transfer file: one staff member, the bank, the funding source and the amounts (all, and per funding source 111/123/242).</summary>
    Public Class DTOLinhaFicheiroBanco
        Public Property PK_LinhaFicheiro As Integer
        Public Property FK_Pessoal As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Funcionario As String = ""
        Public Property NIB_Funcionario As String = ""
        Public Property _IBANFuncionario As String = ""
        Public Property _BICSWIFTFuncionario As String = ""
        Public Property Codigo_Banco As String = ""
        Public Property Nome_Banco As String = ""
        Public Property Fonte_Financiamento As String = ""
        Public Property Valor_Abonos As Double
        Public Property Valor_Descontos As Double
        Public Property Valor_Receber As Double
        Public Property Valor_111Abonos As Double
        Public Property Valor_111Descontos As Double
        Public Property Valor_111Receber As Double
        Public Property Valor_123Abonos As Double
        Public Property Valor_123Descontos As Double
        Public Property Valor_123Receber As Double
        Public Property Valor_242Abonos As Double
        Public Property Valor_242Descontos As Double
        Public Property Valor_242Receber As Double
        ''' <summary>The values the month's salaries give now (a saved line in red when they differ).</summary>
        Public Property ValorAbonos_Atual As Double
        Public Property ValorDescontos_Atual As Double
        Public Property ValorReceber_Atual As Double
    End Class

End Namespace

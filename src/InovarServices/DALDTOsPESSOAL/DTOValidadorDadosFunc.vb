Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A person's salary of a month as the validators and recalculations list it: totals and the observations text (the funding source).</summary>
    Public Class DTOValidadorDadosFunc
        Public Property PK_Pessoal As Integer
        Public Property PK_Vencimento As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Funcionario As String
        Public Property Pessoal_Docente As Boolean
        Public Property Valor_Abonos As Double
        Public Property Valor_Descontos As Double
        Public Property Valor_Receber As Double
        Public Property Outras_Observacoes As String
    End Class

End Namespace

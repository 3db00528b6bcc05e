Namespace Global.InovarServices.DALDTOs

    ''' <summary>A payroll sheet of a month and funding source: number, description, payment date and its gross, deductions and net totals.</summary>
    Public Class DTOFolhaVencimentos

        Public Property PK_FolhaVencimentos As Integer
        Public Property Ano_Folha As Integer
        Public Property Mes_Folha As Integer
        Public Property Fonte_Financiamento As Integer
        Public Property Numero_Folha As Integer
        Public Property Descricao_Folha As Double
        Public Property FolhaVenc_Descricao As New List(Of DTOFolhaVencimentosDescricao)
        Public Property Folha_Unica As Boolean
        Public Property Data_Pagamento As String = ""
        Public Property Valor_Iliquido As Double
        Public Property Total_Descontos As Double
        Public Property Valor_Liquido As Double

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A payroll sheet's totals (gross, deductions, net) and its deductions by type.</summary>
    Public Class DTOFolhaVencimentosDescontos
        Public Property FK_FolhaVencDescricao As Integer
        Public Property Descricao_Folha As String = ""
        Public Property Numero_Folha As Integer
        Public Property Data_Pagamento As String = ""
        Public Property Valor_Iliquido As Double
        Public Property Total_Descontos As Double
        Public Property Valor_Liquido As Double
        ''' <summary>The employment link (vínculo) the sheet is of; 0: every link.</summary>
        Public Property FK_Vinculo As Integer
        Public Property Descontos_Folha As New List(Of DTODescontos)
    End Class

End Namespace

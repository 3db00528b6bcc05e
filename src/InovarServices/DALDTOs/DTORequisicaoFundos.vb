Namespace Global.InovarServices.DALDTOs

    ''' <summary>A month's funds request of one funding source (MenuRequisicaoFundos): its number and its rubric lines.</summary>
    Public Class DTORequisicaoFundos
        Public Property PK_RequisicaoFundos As Integer
        Public Property Ano_Requisicao As Integer
        Public Property Numero_Requisicao As Integer
        Public Property ReqFundos_Rubricas As New List(Of DTORequisicaoFundosRubrica)
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A month's funds application plan of one funding source (MenuRequisicaoFundos).</summary>
    Public Class DTOPlanoAplicacaoVerbas
        Public Property PK_PlanoAplicacaoVerbas As Integer
        Public Property PlanoAplicacao_Rubricas As New List(Of DTOPlanoAplicacaoVerbasRubrica)
    End Class

End Namespace

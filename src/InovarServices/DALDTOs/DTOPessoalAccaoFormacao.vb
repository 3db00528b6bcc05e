Namespace Global.InovarServices.DALDTOs

    ''' <summary>A training action in a staff member's record (table RegBioAccaoFormacao).</summary>
    Public Class DTOPessoalAccaoFormacao
        Public Property PK_RegBioAccaoFormacao As Integer
        Public Property Ano As String = ""
        Public Property Formacao As String = ""
        Public Property Horas As Double
        Public Property Creditos As String = ""
        Public Property Observacoes As String = ""
        Public Property _Instituicao As String = ""
        Public Property _DataInicio As String = ""
        Public Property _DataTermo As String = ""
        Public Property _Classificacao As String = ""
        Public Property _Artigo8 As Boolean
        Public Property _Artigo9 As Boolean
        Public Property _NumHorasPorUtilizar As Double
        Public Property _OrigemRegistoIGEFE As Boolean
        Public Property _DadosForamAtualizados As Boolean
        Public Property _DataAtualizouDados As String = ""
        Public Property _DataSubmissao As String = ""
        Public Property _MotivoRecusouPedido As String = ""
        Public Property _PKAtualizacaoDados As Integer
    End Class

End Namespace

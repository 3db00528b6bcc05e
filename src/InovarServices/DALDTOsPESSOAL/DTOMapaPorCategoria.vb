Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A line of a social-balance or SIOE map: a staff category, its totals by sex and the staff counted in it.</summary>
    Public MustInherit Class DTOMapaPorCategoria
        Public Property Nome_Categoria As String = ""
        Public Property Total_M As Integer
        Public Property Total_F As Integer
        Public ReadOnly Property Total_Total As Integer
            Get
                Return Total_M + Total_F
            End Get
        End Property
        Public Property Lista_Pessoal As New List(Of DALDTOs.DTODadosFuncIdentificacao)
    End Class

End Namespace

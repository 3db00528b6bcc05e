Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Social balance table 5: foreign staff by origin (European Union, Portuguese-speaking countries, others) and sex.</summary>
    Public Class DTOBalSocialQuadro5
        Inherits DTOMapaPorCategoria
        Public Property UniaoEuropeia_M As Integer
        Public Property UniaoEuropeia_F As Integer
        Public Property CPLP_M As Integer
        Public Property CPLP_F As Integer
        Public Property Outros_M As Integer
        Public Property Outros_F As Integer
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Social balance table 3: staff by years in the career and sex.</summary>
    Public Class DTOBalSocialQuadro3
        Inherits DTOMapaPorCategoria
        ''' <summary>
        ''' There are nine bands, each counted twice, for men (_M) and women (_F), giving 18 counts
        ''' added to the row inherited from DTOMapaPorCategoria. The digits in each name read as the
        ''' band's bounds: Ano1014 is 10 to 14 years. Menos5Anos and Mais40 are the open-ended ends.
        ''' </summary>
        Public Property Menos5Anos_M As Integer
        Public Property Menos5Anos_F As Integer
        Public Property Ano59_M As Integer
        Public Property Ano59_F As Integer
        Public Property Ano1014_M As Integer
        Public Property Ano1014_F As Integer
        Public Property Ano1519_M As Integer
        Public Property Ano1519_F As Integer
        Public Property Ano2024_M As Integer
        Public Property Ano2024_F As Integer
        Public Property Ano2529_M As Integer
        Public Property Ano2529_F As Integer
        Public Property Ano3034_M As Integer
        Public Property Ano3034_F As Integer
        Public Property Ano3539_M As Integer
        Public Property Ano3539_F As Integer
        ''' <summary>
        ''' The last band is open above, so no count here has an upper bound.
        ''' </summary>
        Public Property Mais40_M As Integer
        Public Property Mais40_F As Integer
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Staff by highest schooling and sex (social balance table 4, SIOE map 5).</summary>
    Public Class DTOMapaDGAEPQuadro5
        Inherits DTOMapaPorCategoria
        ''' <summary>
        ''' The inherited Total_M and Total_F are not derived from these levels. Total_Total only
        ''' adds those two inherited counts.
        ''' </summary>
        Public Property Menos4_M As Integer
        Public Property Menos4_F As Integer
        ''' <summary>
        ''' The levels run upward from below the 4th year through doctorate. Each one keeps men and
        ''' women apart.
        ''' </summary>
        Public Property Ano4_M As Integer
        Public Property Ano4_F As Integer
        Public Property Ano6_M As Integer
        Public Property Ano6_F As Integer
        Public Property Ano9_M As Integer
        Public Property Ano9_F As Integer
        Public Property Ano11_M As Integer
        Public Property Ano11_F As Integer
        Public Property Ano12_M As Integer
        Public Property Ano12_F As Integer
        ''' <summary>
        ''' The higher-education degrees follow the school years in the same _M/_F pattern.
        ''' </summary>
        Public Property Bacharelato_M As Integer
        Public Property Bacharelato_F As Integer
        Public Property Licenciatura_M As Integer
        Public Property Licenciatura_F As Integer
        Public Property Mestrado_M As Integer
        Public Property Mestrado_F As Integer
        Public Property Doutoramento_M As Integer
        Public Property Doutoramento_F As Integer
    End Class

End Namespace

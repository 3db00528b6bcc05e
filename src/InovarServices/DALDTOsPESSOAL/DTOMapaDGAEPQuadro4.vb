Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Staff by age bracket and sex (social balance table 2, SIOE map 4).</summary>
    Public Class DTOMapaDGAEPQuadro4
        Inherits DTOMapaPorCategoria
        ''' <summary>
        ''' The inherited Total_M and Total_F are set on their own. Nothing in these classes sums
        ''' the brackets into them, and Total_Total only adds those two.
        ''' </summary>
        Public Property Menos20_M As Integer
        Public Property Menos20_F As Integer
        ''' <summary>
        ''' Each name gives its bracket's bounds: I2024 counts ages 20 to 24. Every bracket keeps
        ''' men (_M) and women (_F) in separate counts.
        ''' </summary>
        Public Property I2024_M As Integer
        Public Property I2024_F As Integer
        Public Property I2529_M As Integer
        Public Property I2529_F As Integer
        Public Property I3034_M As Integer
        Public Property I3034_F As Integer
        Public Property I3539_M As Integer
        Public Property I3539_F As Integer
        Public Property I4044_M As Integer
        Public Property I4044_F As Integer
        Public Property I4549_M As Integer
        Public Property I4549_F As Integer
        Public Property I5054_M As Integer
        Public Property I5054_F As Integer
        Public Property I5559_M As Integer
        Public Property I5559_F As Integer
        Public Property I6064_M As Integer
        Public Property I6064_F As Integer
        ''' <summary>
        ''' I6569 is the last closed bracket, and Mais70 is the open top one.
        ''' </summary>
        Public Property I6569_M As Integer
        Public Property I6569_F As Integer
        Public Property Mais70_M As Integer
        Public Property Mais70_F As Integer
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A higher-education institution (table Universidades).</summary>
    Public Class DTOUniversidades
        ''' <summary>
        ''' The key is an Integer, and both strings start empty, so an institution built without
        ''' data reads as zero and empty text rather than Nothing.
        ''' </summary>
        Public Property PK_Universidade As Integer
        Public Property Universidade As String = ""
        Public Property Codigo As String = ""
    End Class

End Namespace

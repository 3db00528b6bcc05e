Namespace Global.InovarServices.DALDTOs

    ''' <summary>A pedagogical zone board of teachers (table QZP).</summary>
    Public Class DTOQZP
        Public Property PK_QZP As Integer
        Public Property CodQZP As String = ""
        Public Property _NumeroQZP As Integer
        Public Property QZP As String = ""
    End Class

End Namespace

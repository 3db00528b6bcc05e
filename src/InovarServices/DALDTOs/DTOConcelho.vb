Namespace Global.InovarServices.DALDTOs

    ''' <summary>A municipality of a district (Me_Concelho); ID_Concelho is the same key as PK_Concelho, under the name the stored links use.</summary>
    Public Class DTOConcelho
        Public Property PK_Concelho As Integer
        Public Property Concelho As String = ""
        Public ReadOnly Property ID_Concelho As Integer
            Get
                Return PK_Concelho
            End Get
        End Property
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A nationality (table Nacionalidades).</summary>
    Public Class DTONacionalidade
        ''' <summary>
        ''' Only a key and a name; a new object has key 0 and an empty name.
        ''' </summary>
        Public Property PK_Nacionalidade As Integer
        Public Property Nacionalidade As String = ""
    End Class

End Namespace

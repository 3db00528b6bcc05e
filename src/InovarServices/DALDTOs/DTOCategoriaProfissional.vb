Namespace Global.InovarServices.DALDTOs

    ''' <summary>A professional category (table CategoriasProfissionais).</summary>
    Public Class DTOCategoriaProfissional
        Public Property PK_Categoria As Integer
        ''' <summary>
        ''' Starts as "", so a category built without a name reads as empty text rather than
        ''' Nothing.
        ''' </summary>
        Public Property Categoria As String = ""
    End Class

End Namespace

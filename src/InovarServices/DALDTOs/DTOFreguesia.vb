Namespace Global.InovarServices.DALDTOs

    ''' <summary>A parish of a municipality (Me_Freguesia); ID_Freguesia is the same key as PK_Freguesia, under the name the stored links use.</summary>
    Public Class DTOFreguesia
        Public Property PK_Freguesia As Integer
        Public Property Freguesia As String = ""
        Public ReadOnly Property ID_Freguesia As Integer
            Get
                Return PK_Freguesia
            End Get
        End Property
    End Class

End Namespace

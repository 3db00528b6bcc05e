Namespace Global.InovarServices.DALDTOs

    ''' <summary>A district (Me_Distrito); ID_Distrito is the same key as PK_Distrito, under the name the stored links use.</summary>
    Partial Public Class DTODistrito
        Public Property PK_Distrito As Integer
        Public Property Distrito As String = ""
        Public ReadOnly Property ID_Distrito As Integer
            Get
                Return PK_Distrito
            End Get
        End Property
    End Class

End Namespace

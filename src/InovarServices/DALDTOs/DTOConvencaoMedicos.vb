Namespace Global.InovarServices.DALDTOs

    ''' <summary>A medical convention a sick note may come under (table ConvencoesMedicos).</summary>
    Public Class DTOConvencaoMedicos
        Public Property PK_Convencao As Integer
        Public Property Convencao As String
        Public Property NumConvencao As String
    End Class

End Namespace

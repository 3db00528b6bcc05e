Namespace Global.InovarServices.DALDTOs

    ''' <summary>A kind of professional traineeship (table TiposEstagio).</summary>
    Public Class DTOTipoEstagio
        Public Property PK_TipoEstagio As Integer
        Public Property TipoEstagio As String = ""
    End Class

End Namespace

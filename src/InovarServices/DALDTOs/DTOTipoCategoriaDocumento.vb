Namespace Global.InovarServices.DALDTOs

    ''' <summary>A kind of staff document (table TipoCategoriaDocumento).</summary>
    Public Class DTOTipoCategoriaDocumento
        Public Property _PKTipoCategoriaDocumento As Integer
        Public Property _CategoriaDocumento As String = ""
        Public Property _Ativo As Boolean = True
    End Class

End Namespace

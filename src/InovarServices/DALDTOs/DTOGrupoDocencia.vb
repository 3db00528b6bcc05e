Namespace Global.InovarServices.DALDTOs

    ''' <summary>A teaching group (recruitment group, table CodigosGrupo); music and dance groups are marked by Tipo.</summary>
    Public Class DTOGrupoDocencia
        Public Property PK_CodigoGrupo As Integer
        Public Property CodGrupo As String = ""
        Public Property DescricaoGrupo As String = ""
    End Class

End Namespace

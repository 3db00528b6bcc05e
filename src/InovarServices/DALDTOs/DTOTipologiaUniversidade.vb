Namespace Global.InovarServices.DALDTOs

    ''' <summary>A kind of higher-education institution (table TipologiasUniversidade).</summary>
    Public Class DTOTipologiaUniversidade
        Public Property PK_TipologiaUniversidade As Integer
        Public Property Descricao As String = ""
    End Class

End Namespace

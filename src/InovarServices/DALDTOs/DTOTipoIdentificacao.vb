Namespace Global.InovarServices.DALDTOs

    ''' <summary>A kind of identity document (table ME_TipoIdentificacao): 1 is the identity card (BI), 6 the citizen card (CC).</summary>
    Public Class DTOTipoIdentificacao
        Public Property PK_ME_TipoIdentificacao As Integer
        Public Property Descricao As String = ""

        ''' <summary>The key under the name the data-update screens use.</summary>
        Public ReadOnly Property ID_TipoIdentificacao As Integer
            Get
                Return PK_ME_TipoIdentificacao
            End Get
        End Property
    End Class

End Namespace

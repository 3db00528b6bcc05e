Namespace Global.InovarServices.DALDTOs

    ''' <summary>A civil state (table EstadosCivis); the extra description is shown in brackets.</summary>
    Public Class DTOEstadosCivis
        Public Property PK_EstadoCivil As Integer
        Public Property Descricao As String = ""
        Public Property _DescricaoExtra As String = ""

        ''' <summary>The key under the name the data-update screens use.</summary>
        Public ReadOnly Property ID_EstadoCivil As Integer
            Get
                Return PK_EstadoCivil
            End Get
        End Property
    End Class

End Namespace

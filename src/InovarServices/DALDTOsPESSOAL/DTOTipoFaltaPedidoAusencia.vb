Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>An absence type a staff member may ask for.</summary>
    Public Class DTOTipoFaltaPedidoAusencia
        Public Property _PK As Integer
        Public Property _Letra As String
        Public Property _Descricao As String
    End Class

End Namespace

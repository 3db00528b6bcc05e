Namespace Global.InovarServices.DALDTOs

    ''' <summary>A school of the MISI registry as the report choosers list it.</summary>
    Public Class DTOEscolas
        Public Property PK_Escola As Integer
        Public Property CodEscola As String
        Public Property Nome As String
    End Class

End Namespace

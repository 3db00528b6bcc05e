Namespace Global.InovarServices.DALDTOs

    ''' <summary>An absence type (table Faltas): code letter Fnn, description, ministry code, service-time deductions.</summary>
    Public Class DTOFaltas
        Public Property PK_Falta As Integer
        Public Property Letra As String
        Public Property Descricao As String
        Public Property Cod_ME As Integer
        Public Property Desconto_TempoServ As DTOFaltaDescontoTempoServ
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member whose identification goes to eduBOX (SIGA): Pessoal.ExportarParaSIGA ticked.</summary>
    Public Class DTOEduboxInfoPessoal
        Public Property NumProcesso As Integer
        Public Property Nome As String
        Public Property NIF As String
        Public Property Email As String
        Public Property Docente As Boolean
    End Class

End Namespace

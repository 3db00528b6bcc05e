Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The month's IGEFE staff export: the school or cluster code, the school year it falls in and the month's log.</summary>
    Public Class DTOExpPessoalIGEFE
        Public Property PK_ExpPessoalIGEFE As Integer
        Public Property Codigo_EscolaAgrup As String = ""
        Public Property AnoEscolar_Exportacao As Integer
        Public Property Exportacao_LOG As New List(Of DTOExpPessoalIGEFELOG)
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A user of the Utilizadores database and the staff record linked to it (PK_Pessoal 0 when none).</summary>
    Public Class DTOUtilizadorAssociado
        Public Property PK_Pessoal As Integer
        Public Property PK_Utilizador As Integer
        ''' <summary>The linked staff member's name; "" when the user is linked to no staff record.</summary>
        Public Property Nome_Utilizador As String
    End Class

End Namespace

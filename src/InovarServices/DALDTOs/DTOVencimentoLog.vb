Namespace Global.InovarServices.DALDTOs

    ''' <summary>One entry of a salary's change history.</summary>
    Public Class DTOVencimentoLog

        Public Property Tipo_Log As String = ""
        Public Property Data_Log As String = ""
        Public Property Nome_Utilizador As String = ""
        Public Property Endereco_IP As String = ""

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>An identity-card archive (table ArquivosIdentificacao).</summary>
    Public Class DTOArquivoIdentificacao
        Public Property PK_Arquivo As Integer
        ''' <summary>
        ''' Starts as "", so an archive whose name was never set reads as empty text rather than
        ''' Nothing.
        ''' </summary>
        Public Property Arquivo As String = ""
    End Class

End Namespace

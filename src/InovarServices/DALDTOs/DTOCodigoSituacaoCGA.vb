Namespace Global.InovarServices.DALDTOs

    ''' <summary>A CGA situation code (table CodigosSituacaoCGA).</summary>
    Public Class DTOCodigoSituacaoCGA
        Public Property PK_CodigoSituacaoCGA As Integer
        ''' <summary>
        ''' The code and its designation both start as "", so an unfilled code binds as empty text
        ''' rather than Nothing.
        ''' </summary>
        Public Property Codigo_Situacao As String = ""
        Public Property Designacao_Codigo As String = ""
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A file attached to an e-mail: its key, the sent e-mail it belongs to (0 while unsent), its name and its bytes.</summary>
    Public Class DTOAnexoEmail
        Public Property PK_AnexoEmail As Integer
        Public Property FK_EmailEnviado As Integer
        Public Property Nome_Anexo As String = ""
        Public Property Anexo As Byte()

        Public Sub New()
        End Sub

        Public Sub New(pkAnexo As Integer, fkEmail As Integer, nome As String, bytes As Byte())
            PK_AnexoEmail = pkAnexo
            FK_EmailEnviado = fkEmail
            Nome_Anexo = nome
            Anexo = bytes
        End Sub
    End Class

End Namespace

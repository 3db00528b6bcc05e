Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A file attached to an absence notice (table AnexoFalta), also used for other attached documents.</summary>
    Public Class DTOAnexoFalta
        Public Property _PKAnexo As Integer
        Public Property _NomeAnexo As String
        Public Property _DescricaoAnexo As String
        Public Property _Anexo As Byte()

        Public Sub New(PKAnexo As Integer, NomeAnexo As String, DescricaoAnexo As String, Anexo As Byte())
            _PKAnexo = PKAnexo
            _NomeAnexo = NomeAnexo
            _DescricaoAnexo = DescricaoAnexo
            _Anexo = Anexo
        End Sub
    End Class

End Namespace

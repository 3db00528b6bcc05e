Namespace Global.InovarServices.DALDTOs

    ''' <summary>A file attached to a deduction slip's e-mail (JAnexosGuias).</summary>
    Public Class DTOEmailGuiaVencimentoAnexos

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters lack the underscore, so the properties are set without Me.
        ''' </summary>
        Public Sub New(PKAnexo As Integer, NomeAnexo As String, Anexo As Byte())
            _PKAnexo = PKAnexo : _NomeAnexo = NomeAnexo : _Anexo = Anexo
        End Sub

        Public Property _PKAnexo As Integer
        Public Property _NomeAnexo As String = ""
        ''' <summary>
        ''' This is Nothing until a value is assigned.
        ''' </summary>
        Public Property _Anexo As Byte()

    End Class

End Namespace

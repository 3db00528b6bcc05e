Namespace Global.InovarServices.DALDTOs

    ''' <summary>A document attached to a training action of a staff member.</summary>
    Public Class DTODocumentoPessoalAccaoFormacao
        ''' <summary>
        ''' This is the only constructor and it takes no default, so every value must be supplied
        ''' when the object is built.
        ''' </summary>
        Public Property PK_DocumentoPessoal As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_RegBioAccaoFormacao As Integer
        ''' <summary>
        ''' The attachment's bytes are held whole in memory. Nothing here limits their size, and the
        ''' value can be Nothing.
        ''' </summary>
        Public Property Documento_Anexo As Byte()
        Public Property Nome_Ficheiro As String = ""
        Public Property Descricao_Ficheiro As String = ""

        Public Sub New(PK_DocumentoPessoal As Integer, FK_Pessoal As Integer, FK_RegBioAccaoFormacao As Integer, Documento_Anexo As Byte(),
                       Nome_Ficheiro As String, Descricao_Ficheiro As String)
            ' Each parameter has the same name as its property, so Me. is what makes these lines
            ' reach the properties.
            Me.PK_DocumentoPessoal = PK_DocumentoPessoal : Me.FK_Pessoal = FK_Pessoal
            Me.FK_RegBioAccaoFormacao = FK_RegBioAccaoFormacao : Me.Documento_Anexo = Documento_Anexo
            Me.Nome_Ficheiro = Nome_Ficheiro : Me.Descricao_Ficheiro = Descricao_Ficheiro
        End Sub
    End Class

End Namespace

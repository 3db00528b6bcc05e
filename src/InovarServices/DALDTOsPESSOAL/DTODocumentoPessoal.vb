Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A document of a staff member (Imagens.DocumentosPessoal): the file, its title, date, issuer, subject and category.</summary>
    Public Class DTODocumentoPessoal
        Public Property PK_DocumentoPessoal As Integer
        Public Property FK_Pessoal As Integer
        ''' <summary>
        ''' The document date is held as a String.
        ''' </summary>
        Public Property Data_Documento As String
        Public Property Entidade_Doc As String
        Public Property Descricao_Ficheiro As String
        ''' <summary>
        ''' The file bytes are kept by reference, so changes to the caller's array show through.
        ''' </summary>
        Public Property Documento_Anexo As Byte()
        Public Property Titulo As String
        Public Property Nome_Ficheiro As String
        ''' <summary>
        ''' The category key and its text are set together by the constructor, and nothing checks
        ''' that they agree.
        ''' </summary>
        Public Property _FKTipoCategoriaDocumento As Integer
        Public Property _TipoCategoriaDocumento As String
        Public Property _RGPD As Boolean

        ''' <summary>
        ''' Most parameters have shorter names than the properties they fill (Data into
        ''' Data_Documento, NomeFicheiro into Nome_Ficheiro). Me. appears only where the two names
        ''' match, for FK_Pessoal and Titulo.
        ''' </summary>
        Public Sub New(PK As Integer, FK_Pessoal As Integer, Data As String, Entidade As String, Descricao As String, Documento As Byte(), Titulo As String, NomeFicheiro As String,
                       FKTipoCategoria As Integer, TipoCategoria As String, RGPD As Boolean)
            PK_DocumentoPessoal = PK : Me.FK_Pessoal = FK_Pessoal : Data_Documento = Data : Entidade_Doc = Entidade : Descricao_Ficheiro = Descricao
            Documento_Anexo = Documento : Me.Titulo = Titulo : Nome_Ficheiro = NomeFicheiro : _FKTipoCategoriaDocumento = FKTipoCategoria : _TipoCategoriaDocumento = TipoCategoria : _RGPD = RGPD
        End Sub
    End Class

End Namespace

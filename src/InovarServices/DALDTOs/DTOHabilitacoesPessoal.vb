Namespace Global.InovarServices.DALDTOs

    ''' <summary>An academic qualification of a staff member (table PessoalHabilitacoes), with its attached document.</summary>
    Public Class DTOHabilitacoesPessoal
        ''' <summary>
        ''' Each FK_ key has a text twin below (Habilitacao, TipoEnsino, Instituicao, Curso).
        ''' Nothing here keeps a key and its text in step, so setting one does not change the other.
        ''' </summary>
        Public Property PK_PessoalHabilitacao As Integer
        Public Property FK_Habilitacao As Integer
        Public Property FK_TipoEnsino As Integer
        Public Property FK_Instituicao As Integer
        Public Property FK_Curso As Integer
        Public Property Habilitacao As String = ""
        Public Property TipoEnsino As String = ""
        Public Property Instituicao As String = ""
        Public Property Curso As String = ""
        ''' <summary>
        ''' The classification and the conclusion date are kept as strings, with no parsing or
        ''' checking here.
        ''' </summary>
        Public Property Classificacao As String = ""
        Public Property DataConclusao As String = ""
        Public Property _RequisitoProgressao As Boolean
        ''' <summary>
        ''' This field has no initializer, so a record built with the parameterless constructor has
        ''' no attachment (Nothing) until one is assigned.
        ''' </summary>
        Public Property _Anexo As DTOPessoalHabilitacaoAnexo
        Public Property _HabilitParaConcurso As Boolean
        Public Property _DataEfetivacao As String = ""
        Public Property _OrigemRegistoIGEFE As Boolean
        Public Property _AtoPublicacaoDR As String = ""

        ''' <summary>
        ''' This constructor leaves every string "", every Boolean False, every key 0 and _Anexo
        ''' Nothing.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of JHabilitacaoAcademica.</summary>
        Public Sub New(PK_PessoalHabilitacao As Integer, FK_Habilitacao As Integer, FK_TipoEnsino As Integer, FK_Instituicao As Integer, FK_Curso As Integer, Habilitacao As String, TipoEnsino As String, Instituicao As String, Curso As String, Classificacao As String, DataConclusao As String, _RequisitoProgressao As Boolean, _Anexo As DTOPessoalHabilitacaoAnexo, _HabilitParaConcurso As Boolean, _DataEfetivacao As String, _OrigemRegistoIGEFE As Boolean, _AtoPublicacaoDR As String)
            ' Me. is needed because each parameter has the same name as its property; without it
            ' the parameter would be assigned to itself. The attachment object is stored as given,
            ' not rebuilt.
            Me.PK_PessoalHabilitacao = PK_PessoalHabilitacao : Me.FK_Habilitacao = FK_Habilitacao : Me.FK_TipoEnsino = FK_TipoEnsino : Me.FK_Instituicao = FK_Instituicao : Me.FK_Curso = FK_Curso : Me.Habilitacao = Habilitacao : Me.TipoEnsino = TipoEnsino : Me.Instituicao = Instituicao : Me.Curso = Curso : Me.Classificacao = Classificacao : Me.DataConclusao = DataConclusao : Me._RequisitoProgressao = _RequisitoProgressao : Me._Anexo = _Anexo : Me._HabilitParaConcurso = _HabilitParaConcurso : Me._DataEfetivacao = _DataEfetivacao : Me._OrigemRegistoIGEFE = _OrigemRegistoIGEFE : Me._AtoPublicacaoDR = _AtoPublicacaoDR
        End Sub

        ''' <summary>The document attached to a qualification; _PKAnexo -1 marks it for deletion.</summary>
        Public Class DTOPessoalHabilitacaoAnexo
            Public Property _PKAnexo As Integer
            Public Property _NomeFicheiro As String = ""
            ''' <summary>
            ''' The constructor stores the array it receives, so the caller and this object hold the
            ''' same bytes.
            ''' </summary>
            Public Property _Anexo As Byte()

            ''' <summary>
            ''' This is the only constructor, so every attachment is built with its key, file name
            ''' and bytes together.
            ''' </summary>
            Public Sub New(PKAnexo As Integer, NomeFicheiro As String, Anexo As Byte())
                _PKAnexo = PKAnexo : _NomeFicheiro = NomeFicheiro : _Anexo = Anexo
            End Sub
        End Class
    End Class

End Namespace

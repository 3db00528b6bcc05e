''' <summary>
''' Shows a panel of document detail controls, filled in one of three ways depending on which
''' write-only property is set: a category, a search term, or a staff number for that person's
''' personal documents. Each fill clears the panel, loads the documents, adds one DetalheDocumento
''' per item and retitles the group box. Searches go through SearchDocumentos, which runs the term
''' through a shared, lazily built list of column searchers and joins their results into one list.
''' The search also keeps private results only for the staff number in NifFuncionario, so that
''' number must be set before SearchBy.
''' </summary>
Public Class ListaDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' With the default 0, the search keeps only private documents whose NifDestinatario is 0.
    ''' </summary>
    Private _NifFuncionario As Integer = 0

    Public WriteOnly Property NifFuncionario() As Integer
        Set(ByVal value As Integer)
            _NifFuncionario = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is stored: each assignment reloads the panel straight away, and the same is true of
    ''' SearchBy and NifCorrente.
    ''' </summary>
    Public WriteOnly Property CategoriaCorrente() As Categoria
        Set(ByVal value As Categoria)
            Me.PopulateMyself(value)
        End Set
    End Property

    Public WriteOnly Property SearchBy() As String
        Set(ByVal value As String)
            Me.PopulateMyself(value)
        End Set
    End Property

    ''' <summary>
    ''' Lists the given staff number's documents regardless of NifFuncionario.
    ''' </summary>
    Public WriteOnly Property NifCorrente() As Integer
        Set(ByVal value As Integer)
            Me.PopulateMyself(value)
        End Set
    End Property

    Private Sub PopulateMyself(ByVal category As Categoria)
        Me.FlowPanelDocumentos.Controls.Clear()
        Dim docs As IList(Of Documento) = New DocumentosRepository().LoadAllFrom(category)
        For Each doc As Documento In docs
            Me.AddDocToPanel(doc)
        Next
        ' The category must not be Nothing, because its Designacao is read for the title.
        Me.GroupBox1.Text = ("Documentos da Categoria " & category.Designacao)
    End Sub

    Private Sub PopulateMyself(ByVal Search As String)
        Me.FlowPanelDocumentos.Controls.Clear()
        ' Results are joined searcher by searcher, so one document that matches on two columns,
        ' such as title and emitter, appears twice.
        Dim docs As IList(Of Documento) = SearchDocumentos.FindPublicos(Search)

        For Each doc As Documento In docs
            Me.AddDocToPanel(doc)
        Next
        ' Only the staff member's own documents dated up to now, as the personal category lists them (LoadAllFromPast).
        Dim docsPrivados As IList(Of DocumentoPrivado) = SearchDocumentos.FindPrivados(Search).Where(Function(d) d.NifDestinatario = _NifFuncionario AndAlso d.DataSubmissao <= Now).ToList()

        For Each docPrivado As DocumentoPrivado In docsPrivados
            Me.AddDocToPanel(docPrivado)
        Next

        Me.GroupBox1.Text = "Resultados da Pesquisa : "
    End Sub

    Private Sub AddDocToPanel(ByVal doc As Documento)
        ' The detail control is 10 narrower than the panel, so a 600-wide panel gives 590-wide
        ' entries.
        Me.FlowPanelDocumentos.Controls.Add(New DetalheDocumento() With {.DocumentoCorrente = doc, .AdministratorMode = False, .Width = (Me.FlowPanelDocumentos.Width - 10)})
    End Sub

    ''' <summary>
    ''' Overload resolution on the static type picks this version for private documents, which sets
    ''' DocumentoPrivadoCorrente instead of DocumentoCorrente.
    ''' </summary>
    Private Sub AddDocToPanel(ByVal doc As DocumentoPrivado)
        Me.FlowPanelDocumentos.Controls.Add(New DetalheDocumento() With {.DocumentoPrivadoCorrente = doc, .AdministratorMode = False, .Width = (Me.FlowPanelDocumentos.Width - 10)})
    End Sub

    Private Sub PopulateMyself(ByVal nif As Integer)
        Me.FlowPanelDocumentos.Controls.Clear()
        Dim docs As IList(Of DocumentoPrivado) = New DocumentosPrivadosRepository().LoadAllFromPast(nif)
        For Each doc As DocumentoPrivado In docs
            Me.AddDocToPanel(doc)
        Next
        ' The number is joined as text, so 123 gives the title "Documentos do funcionário 123".
        Me.GroupBox1.Text = ("Documentos do funcionário " & nif)
    End Sub
End Class

Public Class SearchDocumentos

    ''' <summary>
    ''' Shared, so it is filled on first access and then reused by every later search in the
    ''' process.
    ''' </summary>
    Private Shared _Searchers As IList(Of IDocumentoSearcher)

    Private Shared ReadOnly Property Searchers() As IList(Of IDocumentoSearcher)
        Get
            If _Searchers IsNot Nothing Then
                Return _Searchers
            End If

            Dim lst As IList(Of IDocumentoSearcher) = New List(Of IDocumentoSearcher)
            ' The order of adding sets the order of results: title, number, emitter, then URL
            ' matches.
            lst.Add(New SearchDocumentoByTitulo())
            lst.Add(New SearchDocumentoByNumero())
            lst.Add(New SearchDocumentoByEmissor())
            lst.Add(New SearchDocumentoByUrl())
            _Searchers = lst
            Return lst
        End Get
    End Property

    ''' <summary>
    ''' Each searcher's list goes to AddRange, so a searcher must return an empty list rather than
    ''' Nothing.
    ''' </summary>
    Public Shared Function FindPublicos(ByVal searchTerm As String) As IList(Of Documento)
        Dim found As List(Of Documento) = New List(Of Documento)()
        For Each searcher As IDocumentoSearcher In Searchers
            found.AddRange(searcher.SearchPublicos(searchTerm))
        Next
        Return found
    End Function

    Public Shared Function FindPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado)
        Dim found As List(Of DocumentoPrivado) = New List(Of DocumentoPrivado)()
        For Each searcher As IDocumentoSearcher In Searchers
            found.AddRange(searcher.SearchPrivados(searchTerm))
        Next
        Return found
    End Function

    Private MustInherit Class SearchDocumentoBase
        Inherits SqlServerRepositoryBase

        ''' <summary>
        ''' ColumnName is read while these fields are initialized, and each subclass returns a
        ''' constant for it. The {0} slot is filled by String.Format, and the surrounding % signs
        ''' make LIKE match the term anywhere in the column.
        ''' </summary>
        Protected sqlQueryPublicos As String = ("SELECT * FROM GestaoDocumental_Documentos WHERE " & Me.ColumnName & " LIKE ('%{0}%')")
        Protected sqlQueryPrivados As String = ("SELECT * FROM GestaoDocumental_DocumentosPrivados WHERE " & Me.ColumnName & " LIKE ('%{0}%')")

        Protected MustOverride ReadOnly Property ColumnName() As String

        ''' <summary>
        ''' Doubling single quotes is how SQL writes a quote inside a literal, so O'Neil becomes
        ''' O''Neil. Nothing is passed back unchanged.
        ''' </summary>
        Protected Shared Function EscapeSql(ByVal value As String) As String
            If value Is Nothing Then
                Return value
            End If
            Return value.Replace("'", "''")
        End Function

        Protected Function LoadDocumentosFromQuery(ByVal command As String) As List(Of Documento)
            Dim repository As CategoriasRepository = New CategoriasRepository()
            ' Categories are cached by id for the length of one call, so ten rows spread over two
            ' categories cost two LoadById calls.
            Dim dict As Dictionary(Of Integer, Categoria) = New Dictionary(Of Integer, Categoria)()
            Dim lst As List(Of Documento) = New List(Of Documento)()
            ' Each row needs these columns with the listed types, because Pull reads them by name.
            For Each row As System.Data.DataRow In Me.Query(command).Rows
                Dim docId As Integer = Me.Pull(Of Integer)(row, "Pk_Documento")
                Dim numero As Integer = Me.Pull(Of Integer)(row, "Numero")
                Dim titulo As String = Pull(row, "Titulo")
                Dim emissor As String = Pull(row, "Emissor")
                Dim data As DateTime = Me.Pull(Of DateTime)(row, "Data")
                Dim url As String = Pull(row, "Url")
                Dim catId As Integer = Me.Pull(Of Integer)(row, "Fk_Categoria")
                If Not dict.ContainsKey(catId) Then
                    dict.Add(catId, repository.LoadById(catId))
                End If

                Dim categoria As Categoria = dict(catId)
                lst.Add(New Documento(docId) With {.Numero = numero, .Titulo = titulo, .Emissor = emissor, .DataSubmissao = data, .Url = url, .Categoria = categoria})
            Next
            Return lst
        End Function

        Protected Function LoadDocumentosPrivadosFromQuery(ByVal command As String) As List(Of DocumentoPrivado)
            Dim lst As List(Of DocumentoPrivado) = New List(Of DocumentoPrivado)()
            ' Private rows have no category; instead they carry the recipient's NifDestinatario,
            ' which the search later filters on.
            For Each row As DataRow In Me.Query(command).Rows
                Dim docId As Integer = Me.Pull(Of Integer)(row, "Pk_DocumentoPrivado")
                Dim titulo As String = Pull(row, "Titulo")
                Dim emissor As String = Pull(row, "Emissor")
                Dim data As DateTime = Me.Pull(Of DateTime)(row, "Data")
                Dim url As String = Pull(row, "Url")
                Dim nifDestinatario As Integer = Me.Pull(Of Integer)(row, "NifDestinatario")
                lst.Add(New DocumentoPrivado(docId) With {.NifDestinatario = nifDestinatario, .Titulo = titulo, .Emissor = emissor, .DataSubmissao = data, .Url = url})
            Next
            Return lst
        End Function
    End Class

    Private Class SearchDocumentoByTitulo
        Inherits SearchDocumentoBase
        Implements IDocumentoSearcher

        Protected Overrides ReadOnly Property ColumnName() As String
            Get
                Return "Titulo"
            End Get
        End Property

        Public Function SearchPublicos(ByVal searchTerm As String) As IList(Of Documento) Implements IDocumentoSearcher.SearchPublicos
            ' The escaped term fills the placeholder of the public-table LIKE query over Titulo.
            Dim query As String = String.Format(Me.sqlQueryPublicos, EscapeSql(searchTerm))
            Me.Query(query)
            Return Me.LoadDocumentosFromQuery(query)
        End Function

        Public Function SearchPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado) Implements IDocumentoSearcher.SearchPrivados
            Dim query As String = String.Format(Me.sqlQueryPrivados, EscapeSql(searchTerm))
            Me.Query(query)
            Return Me.LoadDocumentosPrivadosFromQuery(query)
        End Function
    End Class

    Private Class SearchDocumentoByEmissor
        Inherits SearchDocumentoBase
        Implements IDocumentoSearcher

        Protected Overrides ReadOnly Property ColumnName() As String
            Get
                Return "Emissor"
            End Get
        End Property

        Public Function SearchPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado) Implements IDocumentoSearcher.SearchPrivados
            Dim query As String = String.Format(Me.sqlQueryPrivados, EscapeSql(searchTerm))
            Return Me.LoadDocumentosPrivadosFromQuery(query)
        End Function

        Public Function SearchPublicos(ByVal searchTerm As String) As IList(Of Documento) Implements IDocumentoSearcher.SearchPublicos
            Dim query As String = String.Format(Me.sqlQueryPublicos, EscapeSql(searchTerm))
            Return Me.LoadDocumentosFromQuery(query)
        End Function
    End Class

    Private Class SearchDocumentoByUrl
        Inherits SearchDocumentoBase
        Implements IDocumentoSearcher

        Protected Overrides ReadOnly Property ColumnName() As String
            Get
                Return "Url"
            End Get
        End Property

        Public Function SearchPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado) Implements IDocumentoSearcher.SearchPrivados
            Dim query As String = String.Format(Me.sqlQueryPrivados, EscapeSql(searchTerm))
            Return Me.LoadDocumentosPrivadosFromQuery(query)
        End Function

        Public Function SearchPublicos(ByVal searchTerm As String) As IList(Of Documento) Implements IDocumentoSearcher.SearchPublicos
            Dim query As String = String.Format(Me.sqlQueryPublicos, EscapeSql(searchTerm))
            Return Me.LoadDocumentosFromQuery(query)
        End Function
    End Class

    Private Class SearchDocumentoByNumero
        Inherits SearchDocumentoBase
        Implements IDocumentoSearcher

        Protected Overrides ReadOnly Property ColumnName() As String
            Get
                ' The empty name only feeds the inherited LIKE queries. This searcher builds its
                ' own equality query instead.
                Return ""
            End Get
        End Property

        Public Function SearchPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado) Implements IDocumentoSearcher.SearchPrivados
            ' Private documents are never matched by number, so this always returns an empty list.
            Dim founds As List(Of DocumentoPrivado) = New List(Of DocumentoPrivado)()
            Return founds
        End Function

        Public Function SearchPublicos(ByVal searchTerm As String) As IList(Of Documento) Implements IDocumentoSearcher.SearchPublicos
            Dim founds As IList(Of Documento)
            ' A term that is not numeric gives an empty list without touching the database.
            If Not IsNumeric(searchTerm) Then
                founds = New List(Of Documento)()
                Return founds
            End If

            Dim query As String = "SELECT * FROM GestaoDocumental_Documentos WHERE Numero = {0}"
            ' The term goes in unquoted as a number, so "42" becomes "Numero = 42".
            query = String.Format(query, searchTerm)
            founds = Me.LoadDocumentosFromQuery(query)
            Return founds
        End Function
    End Class

    ''' <summary>
    ''' FindPublicos and FindPrivados treat every searcher alike through these two methods, one for
    ''' the public table and one for the private table.
    ''' </summary>
    Private Interface IDocumentoSearcher
        Function SearchPublicos(ByVal searchTerm As String) As IList(Of Documento)
        Function SearchPrivados(ByVal searchTerm As String) As IList(Of DocumentoPrivado)
    End Interface
End Class

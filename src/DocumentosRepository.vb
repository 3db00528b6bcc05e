Imports InovarMais.Core

''' <summary>The school's public documents (GestaoDocumental_Documentos), each in a category, numbered in one sequence.</summary>
Public Class DocumentosRepository
    Inherits SqlServerRepositoryBase
    Implements IRepositoryDocumentos

    Private Const Colunas As String = "SELECT Pk_Documento, Numero, Titulo, Emissor, Data, Url, Fk_Categoria FROM GestaoDocumental_Documentos"

    ''' <summary>
    ''' When categoria is given, that one object is set on every document. When it is Nothing, each
    ''' row's Fk_Categoria is looked up through CategoriasRepository.LoadById, one lookup per row,
    ''' with a null key passed as 0.
    ''' </summary>
    Private Function Lista(dt As DataTable, categoria As Categoria) As IList(Of Documento)
        ' Built on every call, though only used when categoria is Nothing.
        Dim cats As New CategoriasRepository
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) New Documento(CInt(r("Pk_Documento"))) With {
            .Numero = Pull(Of Integer)(r, "Numero", 0), .Titulo = Pull(r, "Titulo", ""), .Emissor = Pull(r, "Emissor", ""),
            .DataSubmissao = Pull(Of Date)(r, "Data", Date.MinValue), .Url = Pull(r, "Url", ""),
            .Categoria = If(categoria, cats.LoadById(Pull(Of Integer)(r, "Fk_Categoria", 0)))}).ToList()
    End Function

    ''' <summary>Every document of the category, the newest first.</summary>
    Public Function LoadAllFrom(categoria As Categoria) As IList(Of Documento) Implements IRepositoryDocumentos.LoadAllFrom
        ' categoria must not be Nothing, since its Id is read for the filter. Documents with the
        ' same Data fall back on Numero, highest first: numbers 12 and 15 on one day list 15, then
        ' 12.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE Fk_Categoria = @c ORDER BY Data DESC, Numero DESC", SQL.Parameter("c", categoria.Id)), categoria)
    End Function

    ''' <summary>The documents of the category dated up to now, the newest first.</summary>
    Public Function LoadAllFromPast(categoria As Categoria) As IList(Of Documento) Implements IRepositoryDocumentos.LoadAllFromPast
        ' NOW() comes from the database clock, so a document dated later stays out of the list
        ' until then.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE Fk_Categoria = @c AND Data <= NOW() ORDER BY Data DESC, Numero DESC", SQL.Parameter("c", categoria.Id)), categoria)
    End Function

    Public Function LoadById(id As Integer) As Documento Implements IRepositoryDocumentos.LoadById
        ' Passing Nothing makes Lista load the category from the row's own Fk_Categoria.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE Pk_Documento = @id", SQL.Parameter("id", id)), Nothing).FirstOrDefault()
    End Function

    Public Sub Delete(doc As Documento) Implements IRepositoryDocumentos.Delete
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GestaoDocumental_Documentos WHERE Pk_Documento = @id", SQL.Parameter("id", doc.Id))
    End Sub

    ''' <summary>Inserts a new document (Id 0) and returns it with its key, or updates an existing one.</summary>
    Public Function Save(doc As Documento) As Documento Implements IRepositoryDocumentos.Save
        ' A document without a Categoria is stored with Fk_Categoria 0. Numero goes as the caller
        ' set it, since Save assigns none itself; a Url of Nothing is stored as "".
        Dim ps = {SQL.Parameter("n", doc.Numero), SQL.Parameter("t", doc.Titulo), SQL.Parameter("e", doc.Emissor), SQL.Parameter("d", doc.DataSubmissao),
                  SQL.Parameter("u", If(doc.Url, "")), SQL.Parameter("c", If(doc.Categoria Is Nothing, 0, doc.Categoria.Id)), SQL.Parameter("id", doc.Id)}
        ' Id 0 inserts, and any other Id updates the row with that key.
        If doc.Id <> 0 Then
            SQL.X(SQL.BdItem.Pessoal, "UPDATE GestaoDocumental_Documentos SET Numero = @n, Titulo = @t, Emissor = @e, Data = @d, Url = @u, Fk_Categoria = @c WHERE Pk_Documento = @id", ps)
            Return doc
        End If
        ' The first cell of the batch's result is read as the new Pk_Documento.
        Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO GestaoDocumental_Documentos (Numero, Titulo, Emissor, Data, Url, Fk_Categoria) VALUES (@n, @t, @e, @d, @u, @c); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
        ' The caller's object keeps Id 0. The copy carries the new key and shares the caller's
        ' Categoria object instead of reloading it.
        Return New Documento(id) With {.Numero = doc.Numero, .Titulo = doc.Titulo, .Emissor = doc.Emissor, .DataSubmissao = doc.DataSubmissao, .Url = doc.Url, .Categoria = doc.Categoria}
    End Function

    ''' <summary>The number the next document takes: one more than the highest so far (1 for the first).</summary>
    Public Function GetLastDocNumber() As Integer
        ' IFNULL turns the MAX of an empty table into 0, so the first document gets 1; with 41 as
        ' the highest, it returns 42. Each call reads the table afresh, so the number is taken
        ' only once a document carrying it is saved.
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(MAX(Numero), 0) + 1 FROM GestaoDocumental_Documentos").Rows(0)(0))
    End Function

End Class

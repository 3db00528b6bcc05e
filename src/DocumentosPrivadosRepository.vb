Imports InovarMais.Core

''' <summary>The staff's personal documents (GestaoDocumental_DocumentosPrivados), each for the staff member with that tax number.</summary>
Public Class DocumentosPrivadosRepository
    Inherits SqlServerRepositoryBase
    Implements IRepositoryDocumentosPrivados

    Private Const Colunas As String = "SELECT Pk_DocumentoPrivado, Titulo, Emissor, Data, Url, NifDestinatario, Tipo FROM GestaoDocumental_DocumentosPrivados"

    ''' <summary>
    ''' Turns each result row into a DocumentoPrivado keyed by Pk_DocumentoPrivado. CInt on that
    ''' column has no fallback, so a row without a key throws. Every other column goes to Pull with
    ''' the default written beside it ("", Date.MinValue or 0). An empty table gives an empty list,
    ''' not Nothing.
    ''' </summary>
    Private Function Lista(dt As DataTable) As IList(Of DocumentoPrivado)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DocumentoPrivado(CInt(r("Pk_DocumentoPrivado"))) With {
            .Titulo = Pull(r, "Titulo", ""), .Emissor = Pull(r, "Emissor", ""), .DataSubmissao = Pull(Of Date)(r, "Data", Date.MinValue),
            .Url = Pull(r, "Url", ""), .NifDestinatario = Pull(Of Integer)(r, "NifDestinatario", 0), .Tipo = Pull(Of Integer)(r, "Tipo", 0)}).ToList()
    End Function

    ''' <summary>
    ''' Every document for that tax number, newest Data first; a number with no documents gives an
    ''' empty list.
    ''' </summary>
    Public Function LoadAllFrom(nifDestinatario As Integer) As IList(Of DocumentoPrivado) Implements IRepositoryDocumentosPrivados.LoadAllFrom
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE NifDestinatario = @n ORDER BY Data DESC", SQL.Parameter("n", nifDestinatario)))
    End Function

    ''' <summary>The staff member's documents dated up to now, the newest first.</summary>
    Public Function LoadAllFromPast(nifDestinatario As Integer) As IList(Of DocumentoPrivado) Implements IRepositoryDocumentosPrivados.LoadAllFromPast
        ' NOW() is evaluated by the database, so a document dated ahead of the server's clock
        ' stays out of this list until that moment passes.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE NifDestinatario = @n AND Data <= NOW() ORDER BY Data DESC", SQL.Parameter("n", nifDestinatario)))
    End Function

    Public Function LoadById(id As Integer) As DocumentoPrivado Implements IRepositoryDocumentosPrivados.LoadById
        ' Nothing when no row has that key.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE Pk_DocumentoPrivado = @id", SQL.Parameter("id", id))).FirstOrDefault()
    End Function

    Public Sub Delete(doc As DocumentoPrivado) Implements IRepositoryDocumentosPrivados.Delete
        ' Only doc.Id is used; an Id with no row deletes nothing.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GestaoDocumental_DocumentosPrivados WHERE Pk_DocumentoPrivado = @id", SQL.Parameter("id", doc.Id))
    End Sub

    Public Function Save(doc As DocumentoPrivado) As DocumentoPrivado Implements IRepositoryDocumentosPrivados.Save
        ' One parameter array serves both statements. @id is in it for the UPDATE, and a Url of
        ' Nothing is stored as "".
        Dim ps = {SQL.Parameter("t", doc.Titulo), SQL.Parameter("e", doc.Emissor), SQL.Parameter("d", doc.DataSubmissao), SQL.Parameter("u", If(doc.Url, "")),
                  SQL.Parameter("n", doc.NifDestinatario), SQL.Parameter("tp", doc.Tipo), SQL.Parameter("id", doc.Id)}
        ' Id 0 marks a document not yet saved; any other Id is updated in place, and an Id with no
        ' row changes nothing and inserts nothing.
        If doc.Id <> 0 Then
            SQL.X(SQL.BdItem.Pessoal, "UPDATE GestaoDocumental_DocumentosPrivados SET Titulo = @t, Emissor = @e, Data = @d, Url = @u, NifDestinatario = @n, Tipo = @tp WHERE Pk_DocumentoPrivado = @id", ps)
            Return doc
        End If
        ' The INSERT and the key query run as one batch, and the first cell of its result is taken
        ' as the new key.
        Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO GestaoDocumental_DocumentosPrivados (Titulo, Emissor, Data, Url, NifDestinatario, Tipo) VALUES (@t, @e, @d, @u, @n, @tp); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
        ' The caller's object keeps Id 0, and the new key goes only on this copy. Url is copied as
        ' passed, so a Url of Nothing stays Nothing here though "" was stored.
        Return New DocumentoPrivado(id) With {.Titulo = doc.Titulo, .Emissor = doc.Emissor, .DataSubmissao = doc.DataSubmissao, .Url = doc.Url, .NifDestinatario = doc.NifDestinatario, .Tipo = doc.Tipo}
    End Function

End Class

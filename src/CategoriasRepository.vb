Imports InovarMais.Core

''' <summary>The document categories (GestaoDocumental_Categorias), a tree: a root has no parent (0).</summary>
Public Class CategoriasRepository
    Inherits SqlServerRepositoryBase
    Implements IRepositoryCategorias

    ''' <summary>
    ''' IFNULL turns a NULL parent into 0, so a root reads as parent 0. Lista reads columns 0 and 2
    ''' by position, so their order matters.
    ''' </summary>
    Private Const Colunas As String = "SELECT Pk_Categoria, Designacao, IFNULL(Fk_SuperCategoria, 0) AS Fk_SuperCategoria FROM GestaoDocumental_Categorias"

    Private Function Lista(dt As DataTable) As IList(Of Categoria)
        ' Designacao goes through Pull with "" as the fallback.
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) New Categoria(CInt(r(0)), Pull(r, "Designacao", ""), CInt(r(2)))).ToList()
    End Function

    Public Function LoadById(id As Integer) As Categoria Implements IRepositoryCategorias.LoadById
        ' Returns Nothing when no row has that id.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE Pk_Categoria = @id", SQL.Parameter("id", id))).FirstOrDefault()
    End Function

    Public Function LoadAll() As IList(Of Categoria) Implements IRepositoryCategorias.LoadAll
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " ORDER BY Designacao"))
    End Function

    Public Function LoadChildren(cat As Categoria) As IList(Of Categoria) Implements IRepositoryCategorias.LoadChildren
        ' Compares the IFNULL'd parent, so a parent id of 0 matches the rows stored with NULL.
        Return Lista(SQL.Q(SQL.BdItem.Pessoal, Colunas & " WHERE IFNULL(Fk_SuperCategoria, 0) = @p ORDER BY Designacao", SQL.Parameter("p", cat.Id)))
    End Function

    Public Function LoadRoots() As IList(Of Categoria) Implements IRepositoryCategorias.LoadRoots
        ' Reuses LoadChildren with a fresh Categoria's Id as the parent key.
        Return LoadChildren(New Categoria())
    End Function

    ''' <summary>A category can go when it has neither sub-categories nor documents.</summary>
    Public Function CanDelete(cat As Categoria) As Boolean Implements IRepositoryCategorias.CanDelete
        ' Adds the sub-category and document counts. For example, 2 children and 0 documents give
        ' 2, so the category cannot be deleted.
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT (SELECT COUNT(*) FROM GestaoDocumental_Categorias WHERE Fk_SuperCategoria = @id) + " &
                          "(SELECT COUNT(*) FROM GestaoDocumental_Documentos WHERE Fk_Categoria = @id)", SQL.Parameter("id", cat.Id)).Rows(0)(0)) = 0
    End Function

    Public Sub Delete(cat As Categoria) Implements IRepositoryCategorias.Delete
        ' Runs no check of its own; CanDelete is a separate call.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GestaoDocumental_Categorias WHERE Pk_Categoria = @id", SQL.Parameter("id", cat.Id))
    End Sub

    Public Function Save(cat As Categoria) As Categoria Implements IRepositoryCategorias.Save
        ' A parent of 0 is stored as NULL, which the reads turn back into 0. The same parameters
        ' serve both statements, and the INSERT ignores @id.
        Dim ps = {SQL.Parameter("d", cat.Designacao), SQL.Parameter("p", If(cat.IdSuperCategory = 0, Nothing, CObj(cat.IdSuperCategory))), SQL.Parameter("id", cat.Id)}
        ' An Id of 0 marks a category not yet stored.
        If cat.Id <> 0 Then
            SQL.X(SQL.BdItem.Pessoal, "UPDATE GestaoDocumental_Categorias SET Designacao = @d, Fk_SuperCategoria = @p WHERE Pk_Categoria = @id", ps)
            Return cat
        End If
        ' The INSERT and LAST_INSERT_ID run in one batch, so the query returns the new key.
        Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO GestaoDocumental_Categorias (Designacao, Fk_SuperCategoria) VALUES (@d, @p); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
        ' A new object carries the new id; the one passed in keeps its Id of 0.
        Return New Categoria(id, cat.Designacao, cat.IdSuperCategory)
    End Function

End Class

' Declares repository contracts for private documents, documents and categories, each offering
' load by id, Delete and Save. Document lists are keyed by an integer recipient or by a Categoria.
' Categories can also be listed as roots or as children of a given category.
Imports System.Collections.Generic

Public Interface IRepositoryDocumentosPrivados
    Function LoadAllFrom(ByVal nifDestinatario As Integer) As IList(Of DocumentoPrivado)
    Function LoadAllFromPast(ByVal nifDestinatario As Integer) As IList(Of DocumentoPrivado)
    Function LoadById(ByVal id As Integer) As DocumentoPrivado

    Sub Delete(ByVal doc As DocumentoPrivado)
    ''' <summary>
    ''' Save returns a DocumentoPrivado, so callers get back the instance the repository hands them.
    ''' </summary>
    Function Save(ByVal doc As DocumentoPrivado) As DocumentoPrivado
End Interface
Public Interface IRepositoryDocumentos

    Function LoadAllFrom(ByVal categoria As Categoria) As IList(Of Documento)
    Function LoadAllFromPast(ByVal categoria As Categoria) As IList(Of Documento)
    Function LoadById(ByVal id As Integer) As Documento

    Sub Delete(ByVal doc As Documento)
    Function Save(ByVal doc As Documento) As Documento
End Interface
Public Interface IRepositoryCategorias
    Function LoadById(ByVal id As Integer) As Categoria
    Function LoadAll() As IList(Of Categoria)
    Function LoadChildren(ByVal cat As Categoria) As IList(Of Categoria)
    Function LoadRoots() As IList(Of Categoria)
    ''' <summary>
    ''' CanDelete is separate from Delete, so callers can check a category before deleting it.
    ''' </summary>
    Function CanDelete(ByVal cat As Categoria) As Boolean
    Sub Delete(ByVal cat As Categoria)
    Function Save(ByVal cat As Categoria) As Categoria
End Interface

''' <summary>
''' Fixed labels for the two top-level document groups. PublicCategory heads the category tree and
''' combos.
''' </summary>
Public Class SpecialCategories
    Public Const PublicCategory As String = "Documentos de Escola"
    Public Const PrivateCategory As String = "Documentos Pessoais"
End Class

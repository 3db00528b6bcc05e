' Shows the category hierarchy in a tree view and in combo boxes, and finds categories by name.
' AllCategorias loads every category from the repository on first use and fills a key-to-category
' dictionary at the same time. GetFullCatName and IsCategoryDescendantOf walk parent links through
' that dictionary, so AllCategorias must be read before them. LoadRoots and the Find methods read
' it for that reason. Children are fetched from the repository for each node during recursion, not
' taken from the cached list.
Imports ListItem = System.Web.UI.WebControls.ListItem
Imports Gizmox.WebGUI.Forms

Public Class CategoriasManager
    Dim repo As New CategoriasRepository
    Dim hashPkToCategoria As New Dictionary(Of Integer, Categoria)
    Private _All As IList(Of Categoria)
    ReadOnly Property AllCategorias As IList(Of Categoria)
        Get
            ' Loads only once, so repository changes made after the first read are not seen by
            ' this instance.
            If (_All Is Nothing) Then
                _All = repo.LoadAll()
                ' This runs after _All is set, so LoadHash's own read of AllCategorias does not
                ' reload.
                LoadHash()
            End If
            Return _All
        End Get
    End Property

    Public Sub LoadTreeView(ByRef tree As TreeView)
        tree.Nodes.Clear()
        ' Every root category is placed under this fixed public label rather than at the top
        ' level.
        Dim node As New TreeNode(SpecialCategories.PublicCategory)
        tree.Nodes.Add(node)

        Dim l As IList(Of Categoria) = LoadRoots()
        RecursiveLoadNode(node, l)
    End Sub

    Private Sub RecursiveLoadNode(root As TreeNode, leafs As IList(Of Categoria))
        For Each c In leafs
            Dim node As New TreeNode(c.Designacao)
            ' Each node's whole subtree is built before the node is attached to its parent.
            RecursiveLoadNode(node, repo.LoadChildren(c))
            root.Nodes.Add(node)
        Next
    End Sub

    Public Sub LoadCombo(ByRef combo As ComboBox)
        combo.Items.Clear()
        combo.Items.Add(New ListItem(SpecialCategories.PublicCategory, SpecialCategories.PublicCategory))

        ' Each entry shows the full path as text and the category Id as its value. Only the first
        ' item uses the label for both.
        RecursiveLoadNode(combo, LoadRoots())
    End Sub

    Public Sub LoadComboExcludingChildrenOf(ByRef combo As ComboBox, parent As Categoria)
        combo.Items.Clear()
        combo.Items.Add(New ListItem(SpecialCategories.PublicCategory, SpecialCategories.PublicCategory))

        ' Leaves out the given category and all of its descendants. Other categories keep their
        ' full-path text.
        RecursiveLoadNodeExcludingChildrenOf(combo, LoadRoots(), parent)
    End Sub

    Private Sub RecursiveLoadNodeExcludingChildrenOf(ByRef combo As ComboBox, leafs As IList(Of Categoria), parent As Categoria)
        For Each c In leafs
            ' Skips parent itself and, because recursion stops there, its whole subtree.
            If c.Id = parent.Id Then Continue For

            combo.Items.Add(New ListItem(GetFullCatName(c), c.Id.ToString()))
            RecursiveLoadNodeExcludingChildrenOf(combo, repo.LoadChildren(c), parent)
        Next
    End Sub

    Private Sub RecursiveLoadNode(ByRef combo As ComboBox, leafs As IList(Of Categoria))
        For Each c In leafs
            combo.Items.Add(New ListItem(GetFullCatName(c), c.Id.ToString()))
            RecursiveLoadNode(combo, repo.LoadChildren(c))
        Next
    End Sub

    Public Function LoadRoots() As IList(Of Categoria)
        Dim toReturn As New List(Of Categoria)
        For Each c In AllCategorias
            ' A parent key of 0 marks a root category.
            If c.IdSuperCategory = 0 Then toReturn.Add(c)
        Next
        Return toReturn
    End Function

    Public Function LoadChildrenOf(cat As Categoria) As IList(Of Categoria)
        Return repo.LoadChildren(cat)
    End Function

    Private Sub LoadHash()
        hashPkToCategoria.Clear()

        For Each c In AllCategorias
            ' Dictionary.Add throws if two categories share an Id.
            hashPkToCategoria.Add(c.Id, c)
        Next
    End Sub

    Public Function FindByFullName(name As String) As Categoria
        For Each c In AllCategorias
            ' Compares against the full path, so "A > B" matches but "B" alone does not.
            If GetFullCatName(c) = name Then Return c
        Next
        Return Nothing
    End Function

    Public Function FindByShortName(name As String) As Categoria
        For Each c In AllCategorias
            If c.Designacao = name Then Return c
        Next
        Return Nothing
    End Function

    Public Function GetFullCatName(cat As Categoria) As String
        Dim toReturn As String = cat.Designacao
        ' Example: B (Id 5, parent 2) and A (Id 2, parent 0) give "B", then "A > B". A parent key
        ' missing from the dictionary throws.
        While cat.IdSuperCategory <> 0
            cat = hashPkToCategoria(cat.IdSuperCategory)
            toReturn = cat.Designacao & " > " & toReturn
        End While

        Return toReturn
    End Function

    Public Function IsCategoryDescendantOf(cat1 As Categoria, cat2 As Categoria) As Boolean
        ' True when cat2 is a proper ancestor of cat1, following the parent links.
        Dim cur As Categoria = cat1
        While cur.IdSuperCategory <> 0
            ' Example: with C→B→A, asking whether C descends from A checks B's key and then A's
            ' key, and returns True.
            If cur.IdSuperCategory = cat2.Id Then Return True
            cur = hashPkToCategoria(cur.IdSuperCategory)
        End While
        Return False
    End Function
End Class

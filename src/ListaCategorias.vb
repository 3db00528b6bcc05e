Imports InovarMais.Core
Public Class ListaCategorias
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Raised only from the selection-change handler: CategoriaPrivadaClicked carries the stored
    ''' staff number, RaizClicked has no payload, and CategoriaClicked carries the category found by
    ''' the displayed text.
    ''' </summary>
    Public Event CategoriaClicked(ByVal category As Categoria)
    Public Event RaizClicked()
    Public Event CategoriaPrivadaClicked(ByVal nif As Integer)

    ''' <summary>
    ''' Created and filled in Load, then used by the selection handler to turn an item's text back
    ''' into a Categoria.
    ''' </summary>
    Private manager As CategoriasManager

    ''' <summary>
    ''' Zero means no staff member has been given, and Load then skips adding the personal entry.
    ''' </summary>
    Private _NifFuncionario As Integer = 0


    Public WriteOnly Property NifFuncionario() As Integer
        Set(ByVal value As Integer)
            _NifFuncionario = value
            ' Setting the number at once tries to select or append the personal entry.
            AddCategoriaPrivada()
        End Set
    End Property


    Private Sub AddCategoriaPrivada()
        ' The old index is kept so the code can tell whether assigning SelectedValue moved the
        ' selection.
        Dim anterior As Integer = Me.cmbCategorias.SelectedIndex
        Me.cmbCategorias.SelectedValue = "Documentos Pessoais"
        ' A Nothing item after the assignment is read as the entry being absent, so it is
        ' appended.
        If Me.cmbCategorias.SelectedItem Is Nothing Then
            Me.cmbCategorias.Items.Add(New System.Web.UI.WebControls.ListItem("Documentos Pessoais", "Documentos Pessoais"))
        ElseIf Me.cmbCategorias.SelectedIndex = anterior Then
            ' Already chosen, the selection doesn't change and raises nothing: the new staff member's documents are shown here.
            RaiseEvent CategoriaPrivadaClicked(Me._NifFuncionario)
        End If
    End Sub

    Private Sub ListaCategorias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.manager = New CategoriasManager()
        Me.manager.LoadCombo(Me.cmbCategorias)
        If (Not (Me._NifFuncionario = 0)) Then
            Me.AddCategoriaPrivada()
        End If
    End Sub

    Private Sub cmbCategorias_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategorias.SelectedValueChanged
        ' The displayed text is the routing key: two fixed labels go to their own events, and any
        ' other text is looked up as a category full name.
        Dim key As String = Me.cmbCategorias.GetItemText(Me.cmbCategorias.SelectedItem)
        Select Case key
            Case "Documentos Pessoais"
                RaiseEvent CategoriaPrivadaClicked(Me._NifFuncionario)
            Case "Documentos de Escola"
                RaiseEvent RaizClicked()
            Case Else
                ' A name with no matching category returns Nothing and raises no event.
                Dim cat As Categoria = Me.manager.FindByFullName(key)
                If (Not (cat) Is Nothing) Then
                    RaiseEvent CategoriaClicked(cat)
                End If

        End Select
    End Sub
End Class

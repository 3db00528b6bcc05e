' Links a category tree (Categorias) to a document list (Documentos) and a search box. Each
' category click, private-category click or valid search resets the view, sets one selection
' property on Documentos and then shows it; a root click hides it.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

Public Class FrmDocumentos
    Inherits UserControlBase


#Region "Propriedades"
    ''' <summary>
    ''' Only forwarded to Categorias and Documentos; this panel keeps no copy.
    ''' </summary>
    Public WriteOnly Property NifFuncionario() As Integer
        Set(value As Integer)
            Me.Documentos.NifFuncionario = value
            Me.Categorias.NifFuncionario = value
        End Set
    End Property
#End Region

#Region "Métodos Públicos"

#End Region

#Region "Métodos Privados"

#End Region

#Region "Eventos"
    '--------------------------------  CATEGORIAS -----------------------------------------
    Private Sub Categorias_CategoriaClicked(category As Categoria) Handles Categorias.CategoriaClicked
        ' Clearing the box raises txtSearch_TextChanged, which returns at once on empty text, so
        ' no search starts.
        Me.txtSearch.Text = ""

        ' Removes the previous results before the new category is assigned.
        Me.Documentos.FlowPanelDocumentos.Controls.Clear()

        Me.Documentos.CategoriaCorrente = category
        Me.Documentos.Visible = True
    End Sub

    Private Sub Categorias_RaizClicked() Handles Categorias.RaizClicked

        Me.Documentos.Visible = False
        ' As with a category click, the empty text raises no search.
        Me.txtSearch.Text = ""
    End Sub

    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        ' Selecting all text on focus lets new typing replace the previous query.
        txtSearch.SelectionStart = 0
        txtSearch.SelectionLength = txtSearch.Text.Length()
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Trimming means " ab " becomes "ab", which has length 2 and gets the warning.
        Dim searchBy As String = Trim(txtSearch.Text)


        If searchBy = "" Then
            Return
        Else

            ' This runs once the text is entered (Enter or leaving the box), so a short text warns once.
            If Len(searchBy) < 3 Then
                MessageBox.Show("Mínimo de 3 caracteres para fazer uma pesquisa.", "Validação de campo", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            Me.Documentos.FlowPanelDocumentos.Controls.Clear()
            Me.Documentos.SearchBy = searchBy

            Me.Documentos.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' This path neither clears the search text nor empties FlowPanelDocumentos before setting
    ''' NifCorrente.
    ''' </summary>
    Private Sub Categorias_CategoriaPrivadaClicked(nif As Integer) Handles Categorias.CategoriaPrivadaClicked
        Me.Documentos.NifCorrente = nif
        Me.Documentos.Visible = True
    End Sub
#End Region

End Class

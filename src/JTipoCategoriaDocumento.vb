Imports InovarServices.DALDTOs

''' <summary>The kinds of staff documents: each one's name and whether new documents are offered it; Gravar saves them and hands the list back.</summary>
Public Class JTipoCategoriaDocumento
    Inherits InovarMais.Core.Web.FormBase

    Public Event Escolheu()

    Friend WithEvents DGTipos As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = True}
    Friend WithEvents btGravar As New Button With {.Text = "Gravar", .Dock = DockStyle.Bottom}

    Private ReadOnly sTabelas As New TabelasGeraisService

    Public Sub New()
        Text = "CATEGORIAS DE DOCUMENTOS"
        Size = New Size(420, 360)
        ' Cells(0) and Cells(1) in btGravar_Click rely on Categoria being added before Ativo.
        DGTipos.Columns.Add("Categoria", "Categoria")
        DGTipos.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn With {.Name = "Ativo", .HeaderText = "Ativo"})
        Controls.Add(DGTipos)
        Controls.Add(btGravar)
    End Sub

    Public Sub PopulateForm()
        ' Clearing first means a repeated call reloads the list instead of appending duplicate
        ' rows.
        DGTipos.Rows.Clear()
        For Each t In sTabelas.GetTipoCategoriaDocumentos(False)
            ' Rows.Add returns the new row's index, and the DTO kept in Tag lets saving update
            ' that record rather than create another.
            DGTipos.Rows(DGTipos.Rows.Add(t._CategoriaDocumento, t._Ativo)).Tag = t
        Next
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        For Each r As System.Windows.Forms.DataGridViewRow In DGTipos.Rows
            If r.IsNewRow OrElse Trim(CStr(r.Cells(0).Value)) = "" Then Continue For
            ' Rows typed by the user have no Tag, so they get a new DTO.
            Dim t = If(TryCast(r.Tag, DTOTipoCategoriaDocumento), New DTOTipoCategoriaDocumento)
            t._CategoriaDocumento = Trim(CStr(r.Cells(0).Value))
            ' A never-ticked cell on a typed row holds Nothing, which counts as active.
            t._Ativo = r.Cells(1).Value Is Nothing OrElse CBool(r.Cells(1).Value)
            sTabelas.SaveTipoCategoriaDocumento(t)
        Next
        ' Raised once, after every row is saved and before the form closes.
        RaiseEvent Escolheu()
        Close()
    End Sub

End Class

Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Public Class JFuncionariosTempoServ

    ''' <summary>
    ''' cria construtor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub PopulateForm(ByVal DescrEscola As String)

        Me.Cursor = Cursors.WaitCursor
        ' The school name replaces the designer's title.
        Me.Text = DescrEscola

        Dim cat As New AuxiliosServiceNew
        Dim list = cat.GetPessoalRegistos_TempoServico(DescrEscola)

        For Each item In list
            Me.DGListaPessoal.Rows.Add(item.Item1, item.Item2, item.Item3, item.Item4)
            ' Tag keeps each row's source record, so code reading a selected row gets the whole
            ' item back.
            Me.DGListaPessoal.LastRow.Tag = item
        Next


        Me.Cursor = Cursors.Default
    End Sub
End Class

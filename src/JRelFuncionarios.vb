' Shows a category's employees in a grid, listing each one's process number and name under a
' title. The caller sets lPessoal and nomeCategoria and then calls PopulateForm. PopulateForm
' shows a wait cursor, writes the title and fills the grid from the list before restoring the
' cursor.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports Pessoal.InovarServices

Public Class JRelFuncionarios

    ''' <summary>
    ''' Must be set before PopulateForm, because PreencheTabela iterates it and a Nothing list
    ''' throws.
    ''' </summary>
    Private _lPessoal As List(Of DTODadosFuncIdentificacao)

    <Browsable(False)>
    Public Property lPessoal As List(Of DTODadosFuncIdentificacao)
        Get
            Return _lPessoal
        End Get
        Set(value As List(Of DTODadosFuncIdentificacao))
            _lPessoal = value
        End Set
    End Property

    Private _nomeCategoria As String
    <Browsable(False)>
    Public Property nomeCategoria As String
        Get
            Return _nomeCategoria
        End Get
        Set(value As String)
            _nomeCategoria = value
        End Set
    End Property

    Private Sub PreencheTabela()
        DGFuncionarios.Clear()

        For Each funcionario As DTODadosFuncIdentificacao In lPessoal
            DGFuncionarios.Rows.Add(funcionario.NumProc, funcionario.Nome)
        Next

        ' Sorts by name ascending, so the grid's row order does not follow the list's order.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    Public Overloads Sub PopulateForm()
        MyBase.Cursor = Cursors.WaitCursor

        lbTitulo.Text = nomeCategoria

        PreencheTabela()


        MyBase.Cursor = Cursors.Default
    End Sub

End Class

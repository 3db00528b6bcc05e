' Lets the user search for schools and pick one. Pressing Enter in the code or name box runs
' PreencheLista as a progress-bar task, which asks the MISI service for schools matching both
' texts and stores them in _LResult. When the task ends, MostraResultados shows either the
' captured error or the results in the grid. Double-clicking a row closes the form and raises
' EscolheuEscola with that school's code and name.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Public Class JPesquisarEscola : Inherits FormBase
    Public Event EscolheuEscola(CodEscola As String, NomeEscola As String)
    Dim sMisi As New InovarServices.GLOBAL_.MISIService

    Private Inicio As Boolean = True

    Private _LResult As New List(Of InovarServices.DALDTOs.DTOEscola)

    Public Sub PopulateForm()

    End Sub

    Private _ErroBarraProgresso As String = ""
    Dim PBar As TaskBarEx.FrmProgressBar
    Private Sub AbreProgress()
        _ErroBarraProgresso = ""
        ' The progress window's key joins a fixed prefix with the user's logged IP.
        PBar = New TaskBarEx.FrmProgressBar("Pesquisa_Escolas" & UserHelper.LogUtilizadorIP, True)
        PBar.SetTitle("Persquisa de Escolas")
        'Chama metodo final
        PBar.Terminou(Sub() MostraResultados())

        Try
            PBar.RunTask(Sub() PreencheLista())
        Catch ex As Exception
            ' An exception coming out of RunTask is kept as text, and MostraResultados then opens
            ' the error popup instead of filling the grid.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub PreencheLista()
        'o grid é inicializado aqui
        DGEscolas.Clear()
        Dim oProgressReporter As New ProgressReporter
        ' Forwards the service's progress reports and range to the progress bar.
        oProgressReporter.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        oProgressReporter.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)

        _LResult = sMisi.FindEscolasByCodigoOuNome(txtCodigo.Text, txtNome.Text, oProgressReporter)
    End Sub
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Me.Cursor = Cursors.WaitCursor

            'controlo para nao duplicar a mesma escola
            Dim LAnos As New List(Of String)
            For Each objEscola As InovarServices.DALDTOs.DTOEscola In _LResult
                ' Only the first result for each Cod_Escola becomes a row, so two results with the
                ' same code give one row.
                If Not LAnos.Contains(objEscola.Cod_Escola) Then
                    LAnos.Add(objEscola.Cod_Escola)
                    DGEscolas.Rows.Add(objEscola.Cod_Escola, objEscola.Nome)
                    DGEscolas.LastRow.Tag = objEscola
                End If
            Next

            ' Column index 1 holds the name, as filled by Rows.Add above.
            DGEscolas.Sort(DGEscolas.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            DGEscolas.Focus()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DGResultadosPesquisa_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEscolas.CellDoubleClick
        If Not DGEscolas.CurrentRow Is Nothing Then
            ' The Tag holds the DTO stored when the row was added, and it is read before the form
            ' is closed and disposed.
            Dim oEscola As InovarServices.DALDTOs.DTOEscola = DGEscolas.CurrentRow.Tag

            Me.Close()
            Me.Dispose()
            RaiseEvent EscolheuEscola(oEscola.Cod_Escola, oEscola.Nome)
        End If
    End Sub

    Private Sub txtCodigo_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtCodigo.EnterKeyDown
        AbreProgress()
    End Sub
    Private Sub txtNome_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNome.EnterKeyDown
        AbreProgress()
    End Sub
End Class

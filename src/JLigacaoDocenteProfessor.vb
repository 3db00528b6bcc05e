' Form that links staff records to teacher logins. PopulateForm loads a tuple from the service.
' Item2 fills the teacher combo column and Item1 fills the grid rows. Each combo value is a
' "PK#FK" key, and "0#0" means no teacher. On save, ticked rows have their key split back into the
' DTO kept in the row's Tag, the list is sent to the service, and the grid is reloaded. The filter
' button's Tag ("S" or "T") records which filter is showing.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web

Public Class JLigacaoDocenteProfessor
    Inherits FormBase

    Private sPessoal As New PessoalServiceNew

    ''' <summary>
    ''' Item1 supplies grid rows and Item2 supplies combo choices; the filter button redraws from
    ''' this cached tuple without calling the service again.
    ''' </summary>
    Private _TLigacao As Tuple(Of List(Of DTOLigacaoUtilizadoresPessoalAlunos), List(Of DTOLigacaoUtilizadoresPessoalAlunos)) = Nothing


    ''' <summary>
    ''' Each combo value joins both ids, so professor 12 with user 34 gives "12#34". The leading
    ''' "0#0" placeholder is the value the save and cell-change handlers treat as no teacher.
    ''' </summary>
    Private Sub PreencheDocentesAlunos(ByVal L As List(Of DTOLigacaoUtilizadoresPessoalAlunos))
        dgtcmbNomeProfessor.Items.Clear()

        Dim DT As New DataTable
        DT.Columns.Add("PKP_FKUtil", GetType(String))
        DT.Columns.Add("Docente", GetType(String))
        DT.AcceptChanges()

        DT.Rows.Add("0#0", "<Associar docente>")


        Dim Campos As String
        For Each D In L
            Campos = D._PKProfessor & "#" & D._FKUtilizadorProfessor
            DT.Rows.Add(Campos, D._NomeProfessor)
        Next

        DT.AcceptChanges()

        Gui.FillCombo(dgtcmbNomeProfessor, DT, "Docente", "PKP_FKUtil")
    End Sub

    ''' <summary>
    ''' With PorCorrigir True only unsynchronised records are listed, and with False only
    ''' synchronised ones. In the unsynchronised view, rows that already have a user id start ticked
    ''' for sync.
    ''' </summary>
    Private Sub PreencheFuncionarios(ByVal L As List(Of DTOLigacaoUtilizadoresPessoalAlunos), ByVal PorCorrigir As Boolean)
        DGListaProfessores.Clear()

        For Each D In L
            Dim AddRow As Boolean = False

            If PorCorrigir = True AndAlso D._Sincronizado = True Then
                Continue For
            End If
            If PorCorrigir = False AndAlso D._Sincronizado = False Then
                Continue For
            End If

            If PorCorrigir = True AndAlso D._FKUtilizadorProfessor <> 0 Then AddRow = True

            ' The combo is preselected only when both ids are nonzero; otherwise the row shows the
            ' placeholder.
            Dim SelectedDocPro As String = "0#0"
            If D._PKProfessor <> 0 AndAlso D._FKUtilizadorProfessor <> 0 Then
                SelectedDocPro = D._PKProfessor & "#" & D._FKUtilizadorProfessor
            End If

            Dim bDocente As String = IIf(D._Docente = True, "S", "N")
            DGListaProfessores.Rows.Add(D._Processo, D._NomePessoal, bDocente, SelectedDocPro, AddRow)
            Dim currentrow = DGListaProfessores.LastRow
            Dim dgtC As String = dgtSincronizar.Name
            currentrow.Cells(dgtC).ToolTipText = "Sincronizar utilizador (login de acesso)"

            ' The save step reads the DTO back from the Tag and updates it.
            currentrow.Tag = D
        Next

    End Sub

    Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        _TLigacao = sPessoal.GetLigacaoInovarPessoalInovarAlunos_Docentes()
        PreencheDocentesAlunos(_TLigacao.Item2)
        PreencheFuncionarios(_TLigacao.Item1, True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btGravar_Click(sender As System.Object, e As System.EventArgs) Handles btGravar.Click
        Dim msgBox As New MyYesOrNoMessageBox
        msgBox.TituloMensagem = "Utilizadores"
        msgBox.ConteudoMensagem = "Sincronizar Login(s) do(s) registo(s) selecionado(s)?"

        ' Synchronisation runs only if the user answers Yes.
        AddHandler msgBox.BotaoSimClicked, AddressOf SincronizaRegistos

        msgBox.ShowDialog()
    End Sub

    Private Sub SincronizaRegistos()
        Me.Cursor = Cursors.WaitCursor

        Dim LGravar As New List(Of DTOLigacaoUtilizadoresPessoalAlunos)

        '1. Percorre lista de docentes
        For Each gvR As DataGridViewRow In DGListaProfessores.Rows
            ' Rows are skipped if unticked, left on the placeholder, or if either id is zero; for
            ' example "12#0" is dropped.
            Dim bSincroniza As Boolean = gvR.Cells(dgtSincronizar.Name).Value
            If bSincroniza = False Then Continue For

            Dim DTO As DTOLigacaoUtilizadoresPessoalAlunos = gvR.Tag

            Dim FK_Util As String = CStr(gvR.Cells(dgtcmbNomeProfessor.Name).Value)

            If FK_Util = "0#0" Then Continue For

            ' The split parts are turned into Integers by implicit conversion from String.
            Dim FK_Util_PK() As String = Split(FK_Util, "#")
            Dim PK As Integer = FK_Util_PK(0)
            Dim FK_Util2 As Integer = FK_Util_PK(1)

            If PK = 0 OrElse FK_Util2 = 0 Then Continue For

            DTO._PKProfessor = PK
            DTO._FKUtilizadorProfessor = FK_Util2

            LGravar.Add(DTO)
        Next

        ' The service is not called when nothing qualifies.
        If LGravar.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não selecionou nenhum registo")
            Exit Sub
        End If

        sPessoal.AssociarUtilizadorAoDocenteFuncionario(LGravar, UserHelper.LogUtilizadorIP)

        '2. Preenche funcionários
        _TLigacao = sPessoal.GetLigacaoInovarPessoalInovarAlunos_Docentes()
        ' The reload keeps the current filter. Tag "T" means the synchronised view is showing,
        ' which gives PorCorrigir False.
        PreencheFuncionarios(_TLigacao.Item1, CStr(btSoSincronizados.Tag) <> "T")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only rows currently in the grid, under the active filter, are ticked or cleared.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        For Each gvR As DataGridViewRow In DGListaProfessores.Rows
            gvR.Cells(dgtSincronizar.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btSoSincronizados_Click(sender As System.Object, e As System.EventArgs) Handles btSoSincronizados.Click

        ' Tag "S" means the unsynchronised view is showing. The Else branch also covers an unset
        ' Tag and switches to the unsynchronised view.
        If CStr(btSoSincronizados.Tag) = "S" Then
            PreencheFuncionarios(_TLigacao.Item1, False)
            btSoSincronizados.Text = "Registos por sincronizar"
            btSoSincronizados.Tag = "T"
            ToolTip1.SetToolTip(btSoSincronizados, ("Mostrar apenas registos em que o login de acesso não está sincronizado"))
        Else
            PreencheFuncionarios(_TLigacao.Item1, True)
            btSoSincronizados.Text = "Só registos sincronizados"
            btSoSincronizados.Tag = "S"
            ToolTip1.SetToolTip(btSoSincronizados, ("Mostrar apenas registos em que o login de acesso já está sincronizado"))
        End If
    End Sub

    ''' <summary>
    ''' Choosing a real teacher ticks the row for sync, but going back to the placeholder does not
    ''' untick it.
    ''' </summary>
    Private Sub DGListaProfessores_CellValueChanged(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaProfessores.CellValueChanged
        If e.RowIndex >= 0 Then
            ' Row index -1 is the header, which is why it is excluded before the column is
            ' checked.
            If e.ColumnIndex = dgtcmbNomeProfessor.Index Then
                Dim sPK As String = CStr(DGListaProfessores.Rows(e.RowIndex).Cells(dgtcmbNomeProfessor.Name).Value)

                If sPK <> "0#0" Then
                    DGListaProfessores.Rows(e.RowIndex).Cells(dgtSincronizar.Name).Value = True
                End If

            End If
        End If
    End Sub
End Class

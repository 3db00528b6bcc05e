' Manages cycle directors and the teachers assigned to each one. PopulateForm fills the directors
' grid and the staff combo. A grid click or the new button puts a DTO in _dtoDiretor, and
' MostraDados shows it in the edit panel. Each grid row keeps its DTO in Tag, and the delete, save
' and selection handlers read those Tags back before calling DiretorCicloService. _dtoDiretor is
' shared edit state, so the teacher and save handlers expect MostraDados to have run first.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

Public Class MenuDiretorCiclo

    Private sPessoal As New PessoalService
    Private sDiretor As New DiretorCicloService
    ''' <summary>
    ''' Holds the director being edited. It stays Nothing until a row is clicked or a new director
    ''' is created, and the teacher handlers dereference it.
    ''' </summary>
    Private _dtoDiretor As InovarServices.DALDTOsPESSOAL.DTODiretorCiclo = Nothing

    Private Sub PreencheComboDiretor()
        Dim dtabela As New DataTable
        dtabela.Columns.Add("ID", GetType(Integer))
        dtabela.Columns.Add("Descricao", GetType(String))

        dtabela.AcceptChanges()

        Dim L As List(Of InovarServices.DALDTOs.DTOListaPessoal) = sPessoal.DaListaPessoal(True, 0)
        For Each dto As InovarServices.DALDTOs.DTOListaPessoal In L
            dtabela.Rows.Add(dto.PK_Pessoal, dto.Nome)
        Next

        dtabela.AcceptChanges()

        ' The ID column carries PK_Pessoal, so SelectedValue later yields the person key that
        ' btGravar stores in _FKPessoal.
        cmbDiretor.DisplayMember = "Descricao"
        cmbDiretor.ValueMember = "ID"
        cmbDiretor.DataSource = dtabela
        ' Leaves no director chosen, which btGravar rejects until MostraDados or the user picks
        ' one.
        cmbDiretor.SelectedItem = Nothing
    End Sub

    Private Sub PreencheDiretores()
        Me.Cursor = Cursors.WaitCursor

        DGDiretores.Clear()

        Dim L As List(Of InovarServices.DALDTOsPESSOAL.DTODiretorCiclo) = sDiretor.GetDiretoresCiclo
        For Each dto As InovarServices.DALDTOsPESSOAL.DTODiretorCiclo In L
            DGDiretores.Rows.Add(dto._NomeDiretorCiclo)
            ' The row's Tag keeps the full DTO, so the click and delete handlers get the record
            ' back without a lookup.
            DGDiretores.LastRow.Tag = dto
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PreencheDocentes()
        Me.Cursor = Cursors.WaitCursor

        DGDocentes.Clear()

        ' Rebuilds the grid from the in-memory list, so adds and removals show only after this
        ' runs.
        For Each dto As InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente In _dtoDiretor._ListaDocentes
            DGDocentes.Rows.Add(dto._NomeDocente)
            DGDocentes.LastRow.Tag = dto
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        PreencheDiretores()
        PreencheComboDiretor()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MostraDados()
        cmbDiretor.SelectedValue = _dtoDiretor._FKPessoal
        ' A new director has PK 0, so the combo stays editable. A saved one, for example PK 7,
        ' locks the person and only its teachers can change.
        cmbDiretor.Enabled = (_dtoDiretor._PKDiretorCiclo = 0)

        PreencheDocentes()

        pnlDados.Visible = True
    End Sub

    Private Sub btNovoDiretor_Click(sender As Object, e As EventArgs) Handles btNovoDiretor.Click
        ' PK 0 marks an unsaved record, and the empty list gives EscolheuDocentes something to add
        ' to.
        _dtoDiretor = New InovarServices.DALDTOsPESSOAL.DTODiretorCiclo(0, 0, "", New List(Of InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente))
        cmbDiretor.SelectedItem = Nothing

        MostraDados()
    End Sub

    Private Sub DGDiretores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDiretores.CellClick
        ' RowIndex is -1 for a header click, which is ignored.
        If e.RowIndex >= 0 AndAlso DGDiretores.CurrentRow IsNot Nothing Then
            _dtoDiretor = DGDiretores.Rows(e.RowIndex).Tag
            MostraDados()
        End If
    End Sub

    Private Sub btApagarDiretor_Click(sender As Object, e As EventArgs) Handles btApagarDiretor.Click
        ' The panel is hidden whether or not the deletion is confirmed.
        pnlDados.Visible = False

        If DGDiretores.CurrentRow IsNot Nothing Then
            Dim Mensagem As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Diretor de Ciclo", .ConteudoMensagem = "Apagar o registo selecionado?"}
            AddHandler Mensagem.BotaoSimClicked, AddressOf ApagaDiretor
            Mensagem.ShowDialog()
        End If
    End Sub

    Private Sub ApagaDiretor()
        ' This local shadows the field. The row is read when Yes is clicked, and the field is left
        ' as it was.
        Dim _dtoDiretor As InovarServices.DALDTOsPESSOAL.DTODiretorCiclo = DGDiretores.CurrentRow.Tag

        sDiretor.DeleteDiretorCiclo(_dtoDiretor._PKDiretorCiclo, _dtoDiretor._NomeDiretorCiclo, UserHelper.LogUtilizadorIP)

        PreencheDiretores()
    End Sub

    Private Sub btApagarDocente_Click(sender As Object, e As EventArgs) Handles btApagarDocente.Click
        If DGDocentes.CurrentRow IsNot Nothing Then
            Dim Mensagem As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Docente", .ConteudoMensagem = "Apagar o registo selecionado?"}
            AddHandler Mensagem.BotaoSimClicked, AddressOf ApagaDocente
            Mensagem.ShowDialog()
        End If
    End Sub

    Private Sub ApagaDocente()
        Dim _dtoDocente As InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente = DGDocentes.CurrentRow.Tag

        sDiretor.DeleteDiretorCicloDocente(_dtoDocente._PKDiretorCicloDocente, _dtoDocente._NomeDocente, UserHelper.LogUtilizadorIP)
        ' Removes by the same object reference that PreencheDocentes put in the Tag, so the grid
        ' and the list stay in step.
        _dtoDiretor._ListaDocentes.Remove(_dtoDocente)

        PreencheDocentes()
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If cmbDiretor.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação", "Não indicou o Diretor de Ciclo")
            cmbDiretor.Focus()
            Exit Sub
        End If

        ' The list sent to the service is rebuilt from the grid's row Tags, in grid order.
        Dim _listaDocentes As New List(Of InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente)
        For Each row As DataGridViewRow In DGDocentes.Rows
            Dim dto As InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente = row.Tag
            _listaDocentes.Add(dto)
        Next

        _dtoDiretor._FKPessoal = cmbDiretor.SelectedValue
        _dtoDiretor._ListaDocentes = _listaDocentes

        ' After saving, the panel closes and the grid reloads, so the rows show what the service
        ' now returns.
        sDiretor.SaveDiretorCiclo(_dtoDiretor, UserHelper.LogUtilizadorIP)

        pnlDados.Visible = False
        PreencheDiretores()
    End Sub

    Private Sub btNovoDocente_Click(sender As Object, e As EventArgs) Handles btNovoDocente.Click
        Dim frmEscolherDocentes As New JEscolherDocentes

        frmEscolherDocentes.PopulateForm()
        ' The handler is attached before ShowDialog so the chosen staff come back into
        ' EscolheuDocentes.
        AddHandler frmEscolherDocentes.Escolheu, AddressOf EscolheuDocentes

        frmEscolherDocentes.ShowDialog()
    End Sub

    Private Sub EscolheuDocentes(ByVal L As List(Of InovarServices.DALDTOs.DTOListaPessoal))
        For Each dto In L
            ' New entries get PK 0 and live only in _dtoDiretor until btGravar passes the list to
            ' SaveDiretorCiclo.
            _dtoDiretor._ListaDocentes.Add(New InovarServices.DALDTOsPESSOAL.DTODiretorCicloDocente(0, dto.PK_Pessoal, dto.NumProcesso, dto.Nome))
        Next

        PreencheDocentes()
    End Sub

End Class

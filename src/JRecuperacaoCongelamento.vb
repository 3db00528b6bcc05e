' Shows a grid of service-time freeze records, lets the user tick rows, and sends the ticked rows
' to the time-of-service service before removing them from the grid. PopulateForm loads the list,
' and FillLista puts each record in its row's Tag. Saving, the Excel export and the detail dialog
' all read the record back from that Tag. While loading, the dirty warnings are turned off and
' Inicio is set, so the select-all handler does nothing until the fill ends. A search box jumps to
' a row by process number or by part of a name.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources


Imports InovarServices
Imports InovarServices.Utils
Imports InovarDal
Imports InovarDal.Utils
Imports InovarDal.Entities

Public Class JRecuperacaoCongelamento

    Private sTempoS As New InovarServices.Pessoal.TempoServicoService
    Private _ListaTodos As New List(Of DALDTOsPESSOAL.DTOTempoServicoCongelamento)
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Stays True until PopulateForm has filled the grid. While it is True, chkTodos_CheckedChanged
    ''' leaves the tick cells alone.
    ''' </summary>
    Private Inicio As Boolean = True

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click
        ' Rows.Count is converted to Boolean, so the prompt appears only when the grid has at
        ' least one row. GravaAlteracoes runs only through the Yes button's event.
        If DGListaProfessores.Rows.Count Then
            Dim frmM As New MyYesOrNoMessageBox
            frmM.TituloMensagem = "Progressão"
            frmM.ConteudoMensagem = "Atualizar registos selecionados ?"
            AddHandler frmM.BotaoSimClicked, AddressOf GravaAlteracoes
            frmM.ShowDialog()
        End If
    End Sub

    Private Sub GravaAlteracoes()
        Dim ListaAtualizar As New List(Of DALDTOsPESSOAL.DTOTempoServicoCongelamento)
        Dim ListaRemover As New List(Of DataGridViewRow)
        Me.Cursor = Cursors.WaitCursor

        Dim LinhaGrelha As DataGridViewRow
        Dim dtoTempoServ As DALDTOsPESSOAL.DTOTempoServicoCongelamento
        '---------------------------------------------------
        'Percorre Grid
        '---------------------------------------------------
        For Each LinhaGrelha In DGListaProfessores.Rows
            ' The tick cell is converted to Boolean. FillLista adds every row with False, so only
            ' rows ticked by the user or by chkTodos are picked.
            If LinhaGrelha.Cells(dgtAtualizar.Name).Value Then
                '---------------------------------------------------
                'Ler registo
                '---------------------------------------------------
                dtoTempoServ = LinhaGrelha.Tag
                '---------------------------------------------------
                'Adiciona a lista
                '---------------------------------------------------
                ListaAtualizar.Add(dtoTempoServ)
                ' The rows are only collected here and removed after the loop. Removing them
                ' inside the For Each would change the collection being looped over.
                ListaRemover.Add(LinhaGrelha)

            End If
        Next

        '---------------------------------------------------
        'Grava lista
        '---------------------------------------------------
        sTempoS.UpdateRegistosCongelamentoProgressao(ListaAtualizar, UserHelper.LogUtilizadorIP)


        ' Ticked rows leave the grid only after the update call returns, so the grid keeps just
        ' the records not yet sent. If nothing was ticked, an empty list is still passed to the
        ' service.
        For Each item In ListaRemover
            DGListaProfessores.Rows.Remove(item)
        Next

        DGListaProfessores.Update()
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub FillLista(ByVal Lista As List(Of DALDTOsPESSOAL.DTOTempoServicoCongelamento))
        Me.Cursor = Cursors.WaitCursor

        ' The grid is cleared first, so a second call to PopulateForm replaces the rows instead of
        ' adding to them.
        DGListaProfessores.Clear()

        For Each Item In Lista
            DGListaProfessores.Rows.Add(Item._Processo, Item._Nome, Item._ValorP1, Item._ValorP2, False)
            ' Every row must carry its record in Tag, because saving, export and the detail view
            ' read the record from there and not from the cells.
            DGListaProfessores.LastRow.Tag = Item

        Next

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub PopulateForm(ByVal Lista As List(Of DALDTOsPESSOAL.DTOTempoServicoCongelamento))
        Me.Cursor = Cursors.WaitCursor

        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()
        Me.Inicio = True

        Me._ListaTodos = Lista

        Me.FillLista(Me._ListaTodos)

        Me.Inicio = False
        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtProcurar_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtProcurar.EnterKeyDown
        If Trim(txtProcurar.Text) <> "" Then
            Dim Encontrado As Boolean = False

            ' Numeric input is compared as exact text with the process cell, so "123" matches
            ' "123" but not "0123". Any other input is a case-insensitive substring search on the
            ' name, so "silva" finds "Ana Silva". Only the first match is used.
            If IsNumeric(txtProcurar.Text) Then
                For Each Row As DataGridViewRow In DGListaProfessores.Rows
                    If CType(Row.Cells(dgtNumeroProcesso.Name).Value, String) = txtProcurar.Text Then
                        Encontrado = True
                        DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                        Dim LinhaG As DataGridViewRow = DGListaProfessores.Rows(0)
                        Exit For 'Pára
                    End If
                Next
                If Not Encontrado Then Utils.MostraMessageBox("Procurar", "Processo inválido.")
            Else
                For Each Row As DataGridViewRow In DGListaProfessores.Rows
                    If UCase(CType(Row.Cells(dgtNome.Name).Value, String)).Contains(UCase(txtProcurar.Text)) Then
                        Encontrado = True
                        DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                        Dim LinhaG As DataGridViewRow = DGListaProfessores.Rows(0)
                        Exit For 'Pára
                    End If
                Next
                If Not Encontrado Then Utils.MostraMessageBox("Procurar", "Nome inválido.")
            End If
        End If
    End Sub

    Private Sub JConfigHorasFFRegistoBio_Load(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles Me.Load
        '------------------------------------------------------------------------
        'DESACTIVAR BOTÃO GRAVAR AO ALTERAR QqR ELEMENTO do formulário
        '------------------------------------------------------------------------
        Me.dirtyWarning.SetWarningControl(Me.BtGravar)
        ' BtGravar becomes the control tied to the dirty warning, and changes in the grid are
        ' watched. PopulateForm later switches these warnings off and on around the fill.
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me.DGListaProfessores})

    End Sub

    Private Sub btExcel_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles btExcel.Click

        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable

        dt.Columns.Add("Processo", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        ' The two freeze columns are typed Double, so the exported values stay numeric and are not
        ' text.
        dt.Columns.Add("1º Congelamento", GetType(Double))
        dt.Columns.Add("2º Congelamento", GetType(Double))

        dt.AcceptChanges()

        ' Every row is exported, ticked or not. The values come from the record in Tag, not from
        ' the grid cells.
        For Each row As DataGridViewRow In DGListaProfessores.Rows
            Dim Linha As DALDTOsPESSOAL.DTOTempoServicoCongelamento = row.Tag
            dt.Rows.Add(Linha._Processo, Linha._Nome, Linha._ValorP1, Linha._ValorP2)
        Next

        dt.AcceptChanges()
        Me.SendFile(UiExtensions.ExportToNewByteArrayExcel(dt), "Listagem.xls", Inovarmais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub chkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Me.Inicio Then
            For Each Row As DataGridViewRow In DGListaProfessores.Rows
                ' Every row's tick is set to match chkTodos, so unticking it also clears ticks
                ' that were set by hand.
                Row.Cells(dgtAtualizar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub DGListaProfessores_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGListaProfessores.CellDoubleClick
        '--------------------------------------------------
        'EDITAR 
        '--------------------------------------------------
        If DGListaProfessores.CurrentRow Is Nothing OrElse e.RowIndex < 0 Then Exit Sub
        ' A double-click on the tick column does nothing, so ticking a row does not open the
        ' dialog. Any other column opens the detail dialog with the record's two detail parts.
        If e.ColumnIndex <> dgtAtualizar.Index Then
            Dim dtoTempoServicoCongelamento As DALDTOsPESSOAL.DTOTempoServicoCongelamento = DGListaProfessores.Rows(e.RowIndex).Tag
            Dim frm As New JRecupCongDetail
            frm.PopulateForm(dtoTempoServicoCongelamento._DetalheP1, dtoTempoServicoCongelamento._DetalheP2)
            frm.ShowDialog()
        End If
    End Sub

End Class

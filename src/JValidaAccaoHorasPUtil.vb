' Lists training-action records whose hours to use may need correcting, lets the user tick rows
' and saves the ticked ones. PopulateForm fetches the records from the validator service and fills
' the grid, keeping each record in its row's Tag. Saving and the Excel export both read those Tag
' records back. Saving asks for confirmation, sends the ticked records in one update call, then
' drops their rows. The Inicio flag and the dirty warning are switched off while the grid loads.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices
Imports InovarServices.Pessoal
Imports System.Collections.Generic
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports i9.Utilizadores.UI

Public Class JValidaAccaoHorasPUtil
    Inherits FormBase

    Dim sVal As New ValidadorPessoalService
    Dim _ListaTodos As New List(Of DTOAccaoFormacaoHorasPUtilizar)
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Starts True, so the select-all checkbox does nothing until PopulateForm has finished once.
    ''' </summary>
    Dim Inicio As Boolean = True


    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        ' An empty grid has nothing to save, so no confirmation dialog is shown.
        If DGListaProfessores.Rows.Count = 0 Then
            Return
        End If

        Dim m As New MyYesOrNoMessageBox
        m.TituloMensagem = "Horas Por Utilizar"
        m.ConteudoMensagem = "Corrigir registos selecionados ?"
        ' Saving runs only if the user answers yes.
        AddHandler m.BotaoSimClicked, AddressOf GravaAlteracoes
        m.ShowDialog()

    End Sub

    Private Sub GravaAlteracoes()

        Dim _lista2Act As New List(Of DTOAccaoFormacaoHorasPUtilizar)
        Dim _listaRows As New List(Of DataGridViewRow)
        Me.Cursor = Cursors.WaitCursor

        For Each itm As DataGridViewRow In DGListaProfessores.Rows
            ' Reads the tick-box column, which FillLista fills with False for every row.
            Dim _dr As Boolean = CBool(itm.Cells(dgtAtualizar.Name).Value)
            If _dr = True Then
                Dim _dt As DTOAccaoFormacaoHorasPUtilizar = itm.Tag
                _lista2Act.Add(_dt)
                _listaRows.Add(itm)
            End If
        Next

        Dim sA As New InovarServices.Pessoal.AuxiliosServiceNew
        sA.UpdateAcoesFormacaoHorasPorUtilizar(_lista2Act, UserHelper.LogUtilizadorIP)

        ' Rows are removed in a second pass, after the update call, because removing them while
        ' looping over Rows would disturb that loop.
        For Each itm As DataGridViewRow In _listaRows
            DGListaProfessores.Rows.Remove(itm)
        Next

        DGListaProfessores.Update()
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub FillLista(Lista As List(Of DTOAccaoFormacaoHorasPUtilizar))

        Me.Cursor = Cursors.WaitCursor

        ' The grid is hidden while rows are added and shown again afterwards.
        DGListaProfessores.Clear()
        DGListaProfessores.Visible = False

        For Each itm As DTOAccaoFormacaoHorasPUtilizar In Lista
            ' The values must follow the grid's column order, with the trailing False going into
            ' the tick-box column.
            DGListaProfessores.Rows.Add(New Object() {itm._Processo, itm._Nome, itm._AnoFormacao, itm._Formacao, itm._Horas, itm._HorasEscalao, itm._HorasPorUtilizar, itm._HorasCorretas, False})
            DGListaProfessores.LastRow.Tag = itm
        Next

        DGListaProfessores.Visible = True
        Me.Cursor = Cursors.Default

    End Sub


    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Warnings stay off during loading so that filling the grid does not count as a user edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Inicio = True

        _ListaTodos = sVal.Check_AccaoFormacaoHorasPorUtilizar()
        FillLista(_ListaTodos)
        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub JConfigHorasFFRegistoBio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGListaProfessores})
    End Sub


    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

        Me.Cursor = Cursors.WaitCursor
        Dim dtFinal As New DataTable

        dtFinal.Columns.Add("Processo", GetType(String))
        dtFinal.Columns.Add("Nome", GetType(String))
        dtFinal.Columns.Add("Ano", GetType(String))
        dtFinal.Columns.Add("Formação", GetType(String))
        dtFinal.Columns.Add("Horas", GetType(Double))
        dtFinal.Columns.Add("Horas Escalão", GetType(Double))
        dtFinal.Columns.Add("Horas P/ Utilizar (Atual)", GetType(Double))
        dtFinal.Columns.Add("Horas Corretas", GetType(Double))
        dtFinal.AcceptChanges()

        ' Values come from each row's Tag record, not its cells, so rows removed after saving are
        ' left out of the export.
        For Each itm As DataGridViewRow In DGListaProfessores.Rows
            Dim _fr As DTOAccaoFormacaoHorasPUtilizar = itm.Tag
            dtFinal.Rows.Add(_fr._Processo, _fr._Nome, _fr._AnoFormacao, _fr._Formacao, _fr._Horas, _fr._HorasEscalao, _fr._HorasPorUtilizar, _fr._HorasCorretas)
        Next

        dtFinal.AcceptChanges()
        MyBase.SendFile(dtFinal.ExportToNewByteArrayExcel(), "Listagem.xls", DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            DGListaProfessores.Visible = False

            For Each itm As DataGridViewRow In DGListaProfessores.Rows
                ' Sets every row's tick box to match the select-all checkbox.
                itm.Cells(dgtAtualizar.Name).Value = chkTodos.Checked
            Next

            DGListaProfessores.Visible = True
        End If
    End Sub

End Class

' Lists DTOVencimento records supplied by the caller in a grid, lets the user tick rows, and sends
' each ticked record to CorrigeVencimentoAuxilioRecalculaIRSNOV2013 before removing its row.
' PopulateForm fills the grid, and each row's Tag carries its record to the save handler. On load,
' the dirty-warning helper is tied to BtGravar.
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

Public Class JRecalIRSNov2013
    Inherits FormBase

    Dim sAuxilios As New AuxiliosService

    Private ListaDados As New Dictionary(Of String, DTOVencimento)

    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal _ListaDados As Dictionary(Of String, DTOVencimento))
        ' Warnings are muted while filling, so rows added by code do not mark the form dirty, then
        ' re-enabled afterwards.
        dirtyWarning.SetWarningsToEnableTo(False)
            dirtyWarning.SetOriginalWarningControlTemplate()

            ListaDados = _ListaDados
            PreencheGrid()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor

        For Each key In ListaDados.Keys
            ' Each key needs at least seven "#"-separated parts or indexing throws;
            ' "A#B#C#D#E#F#G" yields prccod A through mesini G.
            Dim partes() As String = Split(key, "#")
            Dim prccod As String = partes(0)
            Dim results As String = partes(1)
            Dim def As String = partes(2)
            Dim varregra As String = partes(3)
            Dim dcacod As String = partes(4)
            Dim actsit As String = partes(5)
            Dim mesini As String = partes(6)
            Dim dto As DTOVencimento = ListaDados(key)

            ' Columns differ from key order: mesini goes fourth, ahead of varregra, and the
            ' Corrigir box starts unticked.
            DGFuncionarios.Rows.Add(prccod, results, def, mesini, varregra, dcacod, actsit, False)
            DGFuncionarios.LastRow.Tag = dto

        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        Me.Cursor = Cursors.WaitCursor

        For Each dgr As DataGridViewRow In DGFuncionarios.Rows
            dgr.Cells(dgtCorrigir.Name).Value = chkTodos.Checked
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Me.Cursor = Cursors.WaitCursor
        Dim LstRem As New List(Of DataGridViewRow)

        For Each dgr As DataGridViewRow In DGFuncionarios.Rows
            If CBool(dgr.Cells(dgtCorrigir.Name).Value) Then
                Dim vencimento As DTOVencimento = dgr.Tag
                sAuxilios.CorrigeVencimentoAuxilioRecalculaIRSNOV2013(vencimento)
                LstRem.Add(dgr)
            End If
        Next
        ' Removal waits until the For Each ends, since removing from Rows while enumerating it
        ' would break the loop.
        For i = 0 To LstRem.Count - 1
            DGFuncionarios.Rows.Remove(LstRem(i))
        Next
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxilios", "Concluido")
    End Sub

    Private Sub JRecalIRSNov2013_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub
End Class

Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports System.Data
Imports System.Linq

Public Class JExportaExcelFSE03
#Region "Variaveis/Objectos"

    Private _DTMeses As New DataTable

#End Region

#Region "Eventos"
    Public Delegate Sub PodeImprimirEventHandler(ByVal LMeses As List(Of DataRow))

    ''' <summary>
    ''' Declaração do Evento
    ''' </summary>
    Public Event PodeImprimir As PodeImprimirEventHandler


#End Region

#Region "Metodos"
    ''' <summary>
    ''' Procedimento
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <remarks></remarks>
    Public Sub PopulateForm(ByVal DT As DataTable, ByVal FKEixoReact As Integer)
        'Indica que vai começar uma tarefa "longa"
        Me.Cursor = Cursors.WaitCursor

        'Carrega DataTable de Meses para o FORM
        _DTMeses = (New InovarServices.Pessoal.PessoalReactService).GetListaMesesGravados(DT, FKEixoReact)

        'Carrega DataGridView com os meses existentes na DataTable
        For Each dr As DataRow In _DTMeses.Rows
            Me.DGMeses.Rows.Add(dr("Value"), False)
            ' The source DataRow is kept in the Tag so the export gets the whole row, not only the
            ' shown "Value".
            DGMeses.LastRow.Tag = dr
        Next

        'Indica que a tarefa "longa" terminou
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Controlo de Eventos"
    Private Sub chkTodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTodos.CheckedChanged
        For Each dgr As DataGridViewRow In DGMeses.Rows
            ' This overwrites every row's own choice, in both directions.
            dgr.Cells(dgtExcel.Name).Value = chkTodos.Checked
        Next
    End Sub
    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim lMeses As New List(Of DataRow)

        For Each dgr As DataGridViewRow In DGMeses.Rows
            ' Every row starts unticked, so rows the user never touched are left out.
            If dgr.Cells(dgtExcel.Name).Value Then
                lMeses.Add(dgr.Tag)
            End If
        Next

        ' With nothing ticked the form stays open and no event is raised.
        If lMeses.Count = 0 Then
            Utils.MostraMessageBox("Excel", "Não indicou nenhum mês")
            Exit Sub
        End If
        Me.Dispose()
        Me.Close()

        ' Handlers receive the DataRows kept in each ticked row's Tag, in grid order.
        RaiseEvent PodeImprimir(lMeses)
    End Sub
#End Region
End Class

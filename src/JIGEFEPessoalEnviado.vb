' Shows a list of sent staff log records in a grid sorted by name, with a check box that can
' narrow it to records whose responsible unit code is set and differs from the user's school code.
' PopulateForm stores the list and fills the grid, and the check box handler rebuilds the grid
' from that stored list.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

Public Class JIGEFEPessoalEnviado
    Inherits InovarMais.Core.Web.FormBase

    Dim _LDto As New List(Of DTOExpPIGEFELogPessoalEnviado)
    ''' <summary>
    ''' Stays True while PopulateForm runs, so check box events during loading do not trigger an
    ''' extra rebuild.
    ''' </summary>
    Dim _Inicio As Boolean = True

    Public Sub PopulateForm(LDto As List(Of DTOExpPIGEFELogPessoalEnviado))
        Me.Cursor = Cursors.WaitCursor
        _Inicio = True

        _LDto = LDto
        FillGrid()

        _Inicio = False

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillGrid()
        Me.Cursor = Cursors.WaitCursor

        DGPessoal.Visible = False
        DGPessoal.Clear()

        Dim codUoEscola As String = UserHelper.EscolaCodigoEscolaMISI

        For Each Lin In _LDto.OrderBy(Function(x) x._Nome)
            Dim OutraUO As Boolean = False

            ' An empty unit code never counts as another unit, so such a record is hidden whenever
            ' the check box is ticked.
            If Lin._CodUOResponsavel <> "" AndAlso codUoEscola <> Lin._CodUOResponsavel Then
                OutraUO = True
            End If

            ' With the box cleared every record is added; with it ticked only other-unit records
            ' are.
            If chkOutrasUOs.Checked = False OrElse OutraUO Then
                Call DGPessoal.Rows.Add(Lin._Processo, _
                                        Lin._Nome, _
                                        If(Lin._Docente, "S", "N"), _
                                        Lin._CodUOResponsavel, _
                                        If(Lin._FichPessoal, "X", ""), _
                                        If(Lin._FichFaltas, "X", ""), _
                                        If(Lin._FichVencimentos, "X", ""), _
                                        If(Lin._FichTempoServico, "X", ""), _
                                        If(Lin._FichCessacao, "X", ""))

                With DGPessoal.LastRow
                    ' Other-unit records get white text on red in the unit cell, so they stand out
                    ' in the unfiltered view.
                    If OutraUO Then
                        .Cells(Me.dgtUoResp.Name).Style.BackColor = Color.Red
                        .Cells(Me.dgtUoResp.Name).Style.ForeColor = Color.White
                    End If
                End With
            End If
        Next
        DGPessoal.Visible = True

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub chkOutrasUOs_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOutrasUOs.CheckedChanged
        ' Skips the rebuild during PopulateForm, which fills the grid itself.
        If _Inicio = False Then
            Call FillGrid()
        End If
    End Sub

End Class

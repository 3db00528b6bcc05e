' Loads absence-type records from the service into a grid sorted by description, lets the user
' edit each row's SS and CGA codes, and saves them back. Each row's Tag holds its record object,
' so saving copies the edited cells into those same objects in _LFaltas and then sends that list.
' The Excel export reads the grid's current cells, so it includes edits that have not been saved.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.Pessoal.PessoalMunicipioEVVOTORService

Partial Public Class JLigacaoFaltasLORRIRIA
    Inherits InovarMais.Core.Web.FormBase

#Region "VARS"

    Private sFaltas As PessoalMunicipioEVVOTORService = New PessoalMunicipioEVVOTORService()

    ''' <summary>
    ''' Replaced on every load; the grid rows' Tags point at its items, which is how saved edits
    ''' reach this list.
    ''' </summary>
    Private _LFaltas As List(Of DtoLigacaoFaltasLORRIRIA) = New List(Of DtoLigacaoFaltasLORRIRIA)()

#End Region

#Region "UTIL"

#Region "PopulateForm"

    Private Sub PreencheFaltas()
        UiExtensions.Clear(Me.DGFaltas)

        _LFaltas = sFaltas.GetTabelaLigacaoFaltasLORRIRIA()

        ' Sorting only changes the display order; _LFaltas keeps the order the service returned.
        For Each LinhaFalta As DtoLigacaoFaltasLORRIRIA In _LFaltas.OrderBy(Function(x) x._DescrFalta)
            DGFaltas.Rows.Add(LinhaFalta._LetraFalta, LinhaFalta._DescrFalta, LinhaFalta._CodigoSS, LinhaFalta._CodigoCGA)
            ' The Tag links the row to its record so that btGravar_Click can write the edited
            ' cells back into it.
            UiExtensions.LastRow(DGFaltas).Tag = LinhaFalta
        Next

    End Sub

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        PreencheFaltas()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#End Region

#Region "EVENTS"

    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravar.Click

        Me.Cursor = Cursors.WaitCursor

        For Each _DGVLinha As DataGridViewRow In DGFaltas.Rows
            Dim LinhaFalta As DtoLigacaoFaltasLORRIRIA = _DGVLinha.Tag

            ' Cell values are assigned as they are, with no conversion, and overwrite the record's
            ' previous codes.
            LinhaFalta._CodigoSS = _DGVLinha.Cells(dgtSS.Name).Value
            LinhaFalta._CodigoCGA = _DGVLinha.Cells(dgtCGA.Name).Value

        Next

        ' Sends the whole list, including rows the user did not change.
        sFaltas.SaveTabelaLigacaoFaltasLORRIRIA(_LFaltas, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub DGFaltas_CellBeginEdit(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellCancelEventArgs) Handles DGFaltas.CellBeginEdit

    End Sub

#End Region

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

        Me.Cursor = Cursors.WaitCursor
        Dim dtListagem As New DataTable

        dtListagem.Columns.Add("Código_Falta", GetType(String))
        dtListagem.Columns.Add("Tipo_Falta", GetType(String))
        dtListagem.Columns.Add("Regime_SS", GetType(String))
        dtListagem.Columns.Add("Regime_CGA", GetType(String))
        dtListagem.AcceptChanges()

        ' Columns follow dgtLetra, dgtDescrFalta, dgtSS, dgtCGA, matching the header order added
        ' above.
        For Each _DGVLinha As DataGridViewRow In DGFaltas.Rows
            dtListagem.Rows.Add(_DGVLinha.Cells(dgtLetra.Name).Value, _DGVLinha.Cells(dgtDescrFalta.Name).Value, _DGVLinha.Cells(dgtSS.Name).Value, _DGVLinha.Cells(dgtCGA.Name).Value)
        Next
        dtListagem.AcceptChanges()

        Me.SendFile(UiExtensions.ExportToNewByteArrayExcel(dtListagem), "ListaEquivalenciaFaltas.xls", 1)

        Me.Cursor = Cursors.Default

    End Sub
End Class

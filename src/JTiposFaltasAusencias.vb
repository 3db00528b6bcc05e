' Lists absence types sorted by description and preselects the one whose key matches the code in
' use. When selection is enabled, double-clicking a row closes the form and reports the chosen
' type's key through EscolheuFalta. PopulateForm must run first: it fills the grid, stores the
' selection flag and puts each DTO in its row's Tag, which the double-click handler reads back.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarServices

Public Class JTiposFaltasAusencias
	Inherits InovarMais.Core.Web.FormBase

	Public Delegate Sub EscolheuFaltaEventHandler(ByVal Codigo As String)
	Public Event EscolheuFalta As EscolheuFaltaEventHandler


	Private _PodeEscolherFalta As Boolean = False

	Public Sub PopulateForm(ByVal CodigoFaltaEmUso As String, ByVal PodeEscolherFalta As Boolean)

        Me.Cursor = Cursors.WaitCursor

		_PodeEscolherFalta = PodeEscolherFalta

        Dim lst As List(Of DTOTipoFaltaPedidoAusencia) = AutorizarAprovarValidarService.GetTiposDeFaltasPedidosAusencia()

		' Stays 0 when no key matches, so the first row is selected by default.
		Dim numRowCodFaltaSelecionada As Integer = 0

		If Not lst Is Nothing Then
			For Each item In lst.OrderBy(Function(x) x._Descricao)
				DGListaFaltas.Rows.Add(item._Descricao)
				With LastRow(DGListaFaltas)
					.Tag = item
					' If several items share the key, the last one in sorted order wins.
					If item._PK = CodigoFaltaEmUso Then
						numRowCodFaltaSelecionada = .Index
					End If
				End With

			Next
		End If
		MoveRowAndSelect(DGListaFaltas, numRowCodFaltaSelecionada, 0)

		DGListaFaltas.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
		DGListaFaltas.AutoResizeRows()

		' The help label is shown only when the user is allowed to pick a row.
		lbAjuda.Visible = _PodeEscolherFalta

        Me.Cursor = Cursors.Default

	End Sub

	Private Sub DGListaFaltas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltas.CellDoubleClick
        If Not (DGListaFaltas.CurrentRow Is Nothing) Then
            If _PodeEscolherFalta Then
                ' Header cells report a row index of -1, so they are skipped here.
                If e.RowIndex >= 0 Then
                    Dim tag As DTOTipoFaltaPedidoAusencia = DirectCast(DirectCast(DGListaFaltas.Rows(e.RowIndex), Gizmox.WebGUI.Forms.DataGridViewRow).Tag, DTOTipoFaltaPedidoAusencia)
                    Me.Close()
                    Me.Dispose()
                    ' The event is raised after Close and Dispose, so handlers receive only the
                    ' key string.
                    RaiseEvent EscolheuFalta(tag._PK)
                End If
            End If
        End If
    End Sub

End Class

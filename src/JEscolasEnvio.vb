' Lists destination schools in a grid sorted by name, keeping each school's object on its row.
' Double-clicking a row closes and disposes the form, then raises EscolheuEscola with that row's
' school. PopulateForm has to be called first, or the grid is empty.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices

Public Class JEscolasEnvio
    Inherits FormBase

#Region "Controls"

#End Region

#Region "Eventos"

    Public Event EscolheuEscola(dto As InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino)

#End Region

#Region "Metodos Publicos"

    Public Sub PopulateForm(LDto As List(Of InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino))
        Me.Cursor = Cursors.WaitCursor

        For Each e In From x In LDto Order By x._NomeEscolaMISI
            DGEscolas.Rows.Add(e._CodigoEscolaMISI, e._NomeEscolaMISI)
            ' The row's Tag holds the object, so the double-click handler gets it back without
            ' searching.
            DGEscolas.LastRow.Tag = e
        Next

        Me.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub DGEscolas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEscolas.CellDoubleClick
        ' A header double-click gives RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then
            Dim dtoEscola As InovarServices.Pessoal.TransferenciaDePessoal.DtoEscolaDestino = DGEscolas.Rows.Item(e.RowIndex).Tag

            Me.Close()
            Me.Dispose()

            ' The event fires only after Close and Dispose, so handlers run with the form already
            ' closed.
            RaiseEvent EscolheuEscola(dtoEscola)
        End If
    End Sub
End Class

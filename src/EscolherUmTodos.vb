' A small choice form that closes as soon as either radio button is checked and reports the choice
' through Confirmou: False for rbtUm, True for rbtTodos. After raising the event, each handler
' detaches every subscriber, so a later check cannot notify them again.
Imports Gizmox.WebGUI.Forms

Public Class EscolherUmTodos
    Inherits InovarMais.Core.Web.FormBase

    Public Event Confirmou(ByVal Todos As Boolean)

    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        ' Clearing both buttons fires CheckedChanged with Checked False, so neither handler closes
        ' the form here, and the next check raises the event.
        rbtUm.Checked = False
        rbtTodos.Checked = False

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rbtUm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtUm.CheckedChanged

        If rbtUm.Checked = True Then
            Close()
            Me.Dispose()
            RaiseEvent Confirmou(False)
            DisposeHandlers()
        End If

    End Sub


    Private Sub rbtTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtTodos.CheckedChanged

        If rbtTodos.Checked = True Then
            Close()
            Me.Dispose()
            RaiseEvent Confirmou(True)
            DisposeHandlers()
        End If

    End Sub

    Private Sub DisposeHandlers()
        If Not ConfirmouEvent Is Nothing Then
            Dim del() As System.Delegate

            ' The invocation list is copied first so that every subscriber can be removed one by
            ' one.
            del = ConfirmouEvent.GetInvocationList()


            For i As Integer = 0 To del.Length - 1
                RemoveHandler Confirmou, CType(del(i), ConfirmouEventHandler)
            Next


        End If

    End Sub



End Class

Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>Refuses a data-update request (ctrAtualizacaoDados.btRecusarPedido) with the reason the reviewer writes.</summary>
Public Class JRecusouPedido
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only after the refusal is saved and the dialog has closed.
    ''' </summary>
    Public Event Gravou()

    Friend WithEvents txtMotivo As New TextBox With {.Multiline = True, .Location = New System.Drawing.Point(8, 28), .Size = New System.Drawing.Size(384, 90)}
    Friend WithEvents btGravar As New Button With {.Text = "Recusar", .Location = New System.Drawing.Point(317, 124)}

    ''' <summary>
    ''' The request id kept from PopulateForm for the save.
    ''' </summary>
    Private _FKPedido As Integer

    Public Sub New()
        Text = "Recusar pedido"
        ClientSize = New System.Drawing.Size(400, 154)
        Controls.Add(New Label With {.Text = "Motivo da recusa", .AutoSize = True, .Location = New System.Drawing.Point(8, 8)})
        Controls.AddRange(New System.Windows.Forms.Control() {txtMotivo, btGravar})
    End Sub

    ''' <summary>The request to refuse; the other arguments are the refusal's context that the dialog does not need.</summary>
    Public Sub PopulateForm(FKPedido As Integer, SoLeitura As Boolean, FK1 As Integer, FK2 As Integer, FK3 As Integer)
        _FKPedido = FKPedido
        ' SoLeitura locks only the reason box.
        txtMotivo.ReadOnly = SoLeitura
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' A blank or whitespace-only reason is turned down with a message, and nothing is saved.
        If Trim(txtMotivo.Text) = "" Then
            Utils.MostraMessageBox("Recusar pedido", "Indique o motivo da recusa.")
            Exit Sub
        End If
        ' The trimmed reason goes to the service with the request id and the user's log data. This
        ' dialog always passes True, True and Nothing for the remaining arguments.
        Call New AtualizacaoDadosService().SavePedidoAtualizacaoDados_Validacao(_FKPedido, True, True, Trim(txtMotivo.Text), Nothing, Nothing, UserHelper.LogUtilizadorIP, Nothing)
        ' The dialog closes before the event, so the caller's handler runs after it is gone.
        Close()
        RaiseEvent Gravou()
    End Sub

End Class

''' <summary>
''' Opens a page of the separate web application (its pages are not part of this program) in a dialog of the given title and size,
''' and runs aoFechar, when given, once the dialog is closed and disposed.
''' </summary>
Public Class BlazorHelper

    Public Shared Sub OpenAndDisposeDialog(pedido As i9.API.InovarPessoal.BlazorRequests.BlazorRequest, titulo As String, largura As Integer, altura As Integer, aoFechar As Action)
        Dim f As New Gizmox.WebGUI.Forms.Form With {.Text = titulo, .Size = New Size(largura, altura)}
        f.Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                                       .Text = "Página da aplicação web: " & pedido.Pagina})
        AddHandler f.FormClosed, Sub()
                                     f.Dispose()
                                     If aoFechar IsNot Nothing Then aoFechar()
                                 End Sub
        f.ShowDialog()
    End Sub

End Class

''' <summary>
''' The program's information box: a title, a text (which callers may build up line by line
''' before showing it, and which scrolls when long) and an OK button that closes it.
''' </summary>
Public Class MyOKMessageBox
    Inherits Gizmox.WebGUI.Forms.Form

    Private ReadOnly txtConteudo As New Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btOK As New Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Me.Size = New Size(420, 220)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        txtConteudo.Multiline = True
        txtConteudo.ReadOnly = True
        txtConteudo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtConteudo.Dock = System.Windows.Forms.DockStyle.Fill
        btOK.Text = "OK"
        btOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Controls.Add(txtConteudo)
        Me.Controls.Add(btOK)
        Me.AcceptButton = btOK
    End Sub

    Public Property TituloMensagem As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Public Property ConteudoMensagem As String
        Get
            Return txtConteudo.Text
        End Get
        Set(value As String)
            txtConteudo.Text = value
        End Set
    End Property

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' The program's question box: a title, a question and the buttons Sim and Não. ShowDialog
''' returns at once; the answer arrives through BotaoSimClicked or BotaoNaoClicked, raised after
''' the box closes.
''' </summary>
Public Class MyYesOrNoMessageBox
    Inherits Gizmox.WebGUI.Forms.Form

    Public Event BotaoSimClicked()
    Public Event BotaoNaoClicked()

    Private ReadOnly lblConteudo As New Gizmox.WebGUI.Forms.Label
    Private ReadOnly pnlBotoes As New Gizmox.WebGUI.Forms.FlowLayoutPanel
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach btSim_Click and btNao_Click to
    ''' these buttons.
    ''' </summary>
    Friend WithEvents btSim As New Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNao As New Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Me.Size = New Size(420, 200)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        lblConteudo.Dock = System.Windows.Forms.DockStyle.Fill
        lblConteudo.TextAlign = ContentAlignment.MiddleCenter
        btSim.Text = "Sim"
        btNao.Text = "Não"
        ' With right-to-left flow, the first button added sits at the right edge. So btNao ends up
        ' rightmost and btSim sits to its left.
        pnlBotoes.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        pnlBotoes.Dock = System.Windows.Forms.DockStyle.Bottom
        pnlBotoes.Height = 36
        pnlBotoes.Controls.Add(btNao)
        pnlBotoes.Controls.Add(btSim)
        Me.Controls.Add(lblConteudo)
        Me.Controls.Add(pnlBotoes)
        ' Pressing Enter triggers Sim. No cancel button is set here.
        Me.AcceptButton = btSim
    End Sub

    Public Property TituloMensagem As String
        Get
            ' The title is simply the form's caption text.
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Public Property ConteudoMensagem As String
        Get
            Return lblConteudo.Text
        End Get
        Set(value As String)
            lblConteudo.Text = value
        End Set
    End Property

    Private Sub btSim_Click(sender As Object, e As EventArgs) Handles btSim.Click
        ' The box is closed before the event is raised, so any handler of BotaoSimClicked or
        ' BotaoNaoClicked runs after the box is gone.
        Me.Close()
        RaiseEvent BotaoSimClicked()
    End Sub

    Private Sub btNao_Click(sender As Object, e As EventArgs) Handles btNao.Click
        Me.Close()
        RaiseEvent BotaoNaoClicked()
    End Sub
End Class

''' <summary>The signed document of a funds request: attach (replace), download or delete it; read-only when the screen is locked.</summary>
Public Class JAnexarFicheiroReqF : Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Fechou is raised whenever the window closes, however it was closed, so the caller can reload
    ''' its own view of the request.
    ''' </summary>
    Public Event Fechou()
    Private ServicoReqFundos As New InovarServices.Pessoal.RequisicaoFundosService
    Private _PK As Integer
    Private lbFicheiro As New Gizmox.WebGUI.Forms.Label With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Top, .Height = 30}
    Private WithEvents btAnexar As New Gizmox.WebGUI.Forms.Button With {.Text = "Anexar", .Left = 10, .Top = 40}
    Private WithEvents btAbrir As New Gizmox.WebGUI.Forms.Button With {.Text = "Abrir", .Left = 100, .Top = 40}
    Private WithEvents btApagar As New Gizmox.WebGUI.Forms.Button With {.Text = "Apagar", .Left = 190, .Top = 40}

    Public Sub New()
        Me.Text = "Anexo da requisição de fundos"
        Me.Size = New System.Drawing.Size(300, 120)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lbFicheiro, btAnexar, btAbrir, btApagar})
    End Sub

    Public Sub PopulateForm(PK_RequisicaoFundos As Integer, Bloquear As Boolean)
        _PK = PK_RequisicaoFundos
        ' A locked screen disables attaching and deleting for good: Refrescar can only switch
        ' btApagar off, never back on, and btAnexar is never touched again.
        btAnexar.Enabled = Not Bloquear
        btApagar.Enabled = Not Bloquear
        Refrescar()
    End Sub

    Private Sub Refrescar()
        Dim A = ServicoReqFundos.GetAnexo(_PK)
        ' GetAnexo returns Nothing when no document is stored; otherwise Item1 is shown as its
        ' name and Item2 is sent as its content.
        lbFicheiro.Text = If(A Is Nothing, "Sem anexo", A.Item1)
        btAbrir.Enabled = A IsNot Nothing
        ' Apagar stays enabled only if the lock allows it and a document exists, so it is switched
        ' off after a delete.
        btApagar.Enabled = btApagar.Enabled AndAlso A IsNot Nothing
    End Sub

    Private Sub btAnexar_Click(sender As Object, e As EventArgs) Handles btAnexar.Click
        Using D As New Gizmox.WebGUI.Forms.OpenFileDialog
            If D.ShowDialog() <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub
            ' Only the file name, without its folder, is stored next to the bytes; saving again
            ' replaces the earlier document.
            ServicoReqFundos.GravaAnexo(_PK, IO.Path.GetFileName(D.FileName), IO.File.ReadAllBytes(D.FileName))
        End Using
        ' Apagar is switched back on because the new document can be deleted; this handler cannot
        ' run on a locked screen because btAnexar is disabled there.
        btApagar.Enabled = True
        Refrescar()
    End Sub

    Private Sub btAbrir_Click(sender As Object, e As EventArgs) Handles btAbrir.Click
        ' The document is read again when clicked rather than kept from Refrescar, so what is
        ' downloaded is what is stored now.
        Dim A = ServicoReqFundos.GetAnexo(_PK)
        If A IsNot Nothing Then SendFile(A.Item2, A.Item1)
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        ' The delete and the refresh run only in the callback for the Yes answer.
        MyMsg.YN("Apagar o anexo da requisição de fundos?", Sub()
                                                                  ServicoReqFundos.ApagaAnexo(_PK)
                                                                  Refrescar()
                                                              End Sub)
    End Sub

    Private Sub JAnexarFicheiroReqF_FormClosed(sender As Object, e As EventArgs) Handles Me.FormClosed
        RaiseEvent Fechou()
    End Sub

End Class

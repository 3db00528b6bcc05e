''' <summary>Creates or renumbers the revenue note (nota de receita) of a funds request.</summary>
Public Class JCriarEditarGuiaReceita : Inherits InovarMais.Core.Web.FormBase

    Public Event GravouGuiaReceita()
    Private _Guia As InovarServices.DALDTOs.DTOGuiaReceita
    Private txtNumero As New Gizmox.WebGUI.Forms.TextBox With {.Left = 10, .Top = 10, .Width = 150}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Left = 170, .Top = 10}

    Public Sub New()
        Me.Size = New System.Drawing.Size(280, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {txtNumero, btGravar})
    End Sub

    Public Sub PopulateForm(Guia As InovarServices.DALDTOs.DTOGuiaReceita, Ano As Integer, Mes As Integer)
        _Guia = Guia
        ' The title shows month before year, for example "Nota de receita 3/2024".
        Me.Text = String.Format("Nota de receita {0}/{1}", Mes, Ano)
        txtNumero.Text = Guia._NumeroGuia
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' A number made only of spaces counts as empty and is rejected.
        If Trim(txtNumero.Text) = "" Then
            Utils.MostraMessageBox("Validação de Dados", "Número da nota de receita inválido")
            Exit Sub
        End If
        ' The trimmed number is written into the DTO before it is passed to GravaGuiaReceita.
        _Guia._NumeroGuia = Trim(txtNumero.Text)
        Call New InovarServices.Pessoal.ContabilidadeService().GravaGuiaReceita(_Guia)
        ' The caller is notified before the window closes.
        RaiseEvent GravouGuiaReceita()
        Me.Close()
    End Sub

End Class

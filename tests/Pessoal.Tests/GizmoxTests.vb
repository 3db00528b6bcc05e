Imports System.Windows.Forms

''' <summary>Screens of the program built on the Visual WebGUI stand-in, in real windows under Xvfb.</summary>
Public Class GizmoxTests

    <Fact>
    Public Sub JDescricaoSituacao_AbreSobreODonoSemBloquearEDevolveOTexto()
        Using dono As New Form With {.Size = New Drawing.Size(800, 600)}
            dono.Show()

            Dim dialogo As New JDescricaoSituacao With {.descrSituacao = "Licenciatura"}
            Dim gravada As String = Nothing
            AddHandler dialogo.GravouSituacao, Sub(situacao) gravada = situacao
            dialogo.PopulateForm()

            ' Returns at once, as the web dialog does: the dialog is up and its owner takes no input meanwhile.
            dialogo.ShowDialog()
            Assert.True(dialogo.Visible)
            Assert.Same(dono, dialogo.Owner)
            Assert.False(dono.Enabled)

            Dim texto = CType(dialogo.Controls.Find("txtSituacao", True).Single(), TextBox)
            Assert.Equal("Licenciatura", texto.Text)
            Assert.Equal(New Drawing.Point(284, 82), dialogo.Controls.Find("bntGuardar", True).Single().Location)
            texto.Text = "Mestrado em Ensino"

            CType(dialogo.Controls.Find("bntGuardar", True).Single(), Button).PerformClick()

            Assert.Equal("Mestrado em Ensino", gravada)
            Assert.True(dialogo.IsDisposed)
            Assert.True(dono.Enabled)
        End Using
    End Sub

End Class

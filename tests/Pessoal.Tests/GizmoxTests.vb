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

    <Fact>
    Public Sub EscolherData_AbreEmHojeEImprimeODiaEscolhidoSemHoras()
        Using janela As New EscolherData()
            Dim impresso As Date = Nothing
            AddHandler janela.PodeImprimir, Sub(dia) impresso = dia
            janela.PopulateForm()
            janela.ShowDialog()

            Dim calendario = CType(janela.Controls.Find("MVData", True).Single(), MonthCalendar)
            Assert.Equal(Date.Today, calendario.SelectionStart.Date)
            calendario.SetDate(New Date(2024, 3, 15))
            CType(janela.Controls.Find("BtImprimir", True).Single(), Button).PerformClick()

            Assert.Equal(New Date(2024, 3, 15), impresso)
        End Using
    End Sub

    <Fact>
    Public Sub JDiasSubRef_SoAceitaDiasInteiros()
        Using janela As New JDiasSubRef()
            Dim gravados As Double = -1
            AddHandler janela.AlterouDados, Sub(total) gravados = total
            janela.PopulateForm(22)
            janela.ShowDialog()

            Dim dias = CType(janela.Controls.Find("txtDias", True).Single(), TextBox)
            Assert.Equal("22", dias.Text)
            dias.Text = "2,5"
            Assert.False(janela.ValidateChildren())
            dias.Text = "21"
            Assert.True(janela.ValidateChildren())
            CType(janela.Controls.Find("CmdGravar", True).Single(), Button).PerformClick()

            Assert.Equal(21.0, gravados)
        End Using
    End Sub

End Class

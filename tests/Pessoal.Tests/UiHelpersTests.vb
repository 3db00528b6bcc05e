Imports System.Drawing
Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports Pessoal

''' <summary>
''' The rules the screens and reports rest on: amounts as text with two decimals and the decimal
''' comma, month names, day-first dates and their checks, report literals, and the unsaved-changes
''' warning.
''' </summary>
Public Class UiHelpersTests

    ''' <summary>
    ''' Runs Accao with the thread's current culture set to the named one, and restores the previous
    ''' culture in Finally. A failing assertion or an exception inside Accao therefore cannot leave
    ''' the culture changed for the tests that follow.
    ''' </summary>
    Private Shared Function ComCultura(Of T)(ByVal Nome As String, ByVal Accao As Func(Of T)) As T
        Dim Anterior As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(Nome)
        Try
            Return Accao()
        Finally
            Thread.CurrentThread.CurrentCulture = Anterior
        End Try
    End Function

    <Fact>
    Public Sub FormatarTexto2CasaDecimais_DuasCasasComAVirgulaPortuguesa()
        ' MenuCGA.3's example: 1520.40 in deductions against 1500.00 in quotas gives 20,40.
        Assert.Equal("20,40", ComCultura("pt-PT", Function() Utils.FormatarTexto2CasaDecimais(1520.4 - 1500.0)))
        ' Zero keeps both decimals and a negative keeps its sign. The 1520.4 − 1500.0 above is not
        ' exactly 20.4 as a Double, yet it still comes out as "20,40".
        Assert.Equal("0,00", ComCultura("pt-PT", Function() Utils.FormatarTexto2CasaDecimais(0)))
        Assert.Equal("-150,00", ComCultura("pt-PT", Function() Utils.FormatarTexto2CasaDecimais(-150)))
        ' 1000 comes out as "1000,00", with no thousands separator.
        Assert.Equal("1000,00", ComCultura("pt-PT", Function() Utils.FormatarTexto2CasaDecimais(1000)))
    End Sub

    <Fact>
    Public Sub CDoublePontosParaVirgula_PontoOuVirgulaDaoOMesmoNumero()
        ' The same number comes back for a period under en-US and for a comma under pt-PT. The
        ' spaces around " -3.00 " do not stop the parse.
        Assert.Equal(12.5, ComCultura("en-US", Function() Utils.CDoublePontosParaVirgula("12.5")))
        Assert.Equal(12.5, ComCultura("pt-PT", Function() Utils.CDoublePontosParaVirgula("12,5")))
        Assert.Equal(-3.0, ComCultura("pt-PT", Function() Utils.CDoublePontosParaVirgula(" -3.00 ")))
    End Sub

    <Fact>
    Public Sub DaNomeMes_NomeCompletoOuAbreviado()
        ' Left out, the second argument gives the full name, as for December. True gives the
        ' three-letter form.
        Assert.Equal("Janeiro", Utils.DaNomeMes(1, False))
        Assert.Equal("Março", Utils.DaNomeMes(3, False))
        Assert.Equal("Dezembro", Utils.DaNomeMes(12))
        Assert.Equal("Mar", Utils.DaNomeMes(3, True))
    End Sub

    <Fact>
    Public Sub CDateMinha_DiaPrimeiroEmQualquerCultura()
        ' The school year runs from "01-09-" & year to "31-08-" & (year + 1).
        Assert.Equal(New Date(2025, 8, 31), ComCultura("en-US", Function() Utils.CDateMinha("31-08-" & 2025)))
        ' en-US reads dates month-first, yet "01-09-2024" still gives the first of September, so
        ' the text is read day-first whatever the culture.
        Assert.Equal(New Date(2024, 9, 1), ComCultura("en-US", Function() Utils.CDateMinha("01-09-2024")))
        ' A Date passed in comes back as the same date.
        Assert.Equal(New Date(2024, 3, 5), Utils.CDateMinha(New Date(2024, 3, 5)))
        ' A day the month does not have is refused with InvalidCastException rather than rolled
        ' into the next month.
        Assert.Throws(Of InvalidCastException)(Function() Utils.CDateMinha("31-02-2024"))
    End Sub

    <Fact>
    Public Sub ValidaDatasCaixas_SoAceitaDatasReais()
        ' A leap day in the box's text is accepted.
        Dim Caixa As New Gizmox.WebGUI.Forms.TextBox With {.Text = "29-02-2024"}
        Assert.True(Utils.ValidaDatasCaixas("Data", Caixa, False))
        ' An impossible day, the blank mask, an empty box and a bare year are each refused. The
        ' text is passed as the assertion message, so a failure names it.
        For Each Texto In {"30-02-2024", "  -  -    ", "", "2024"}
            Caixa.Text = Texto
            Assert.False(Utils.ValidaDatasCaixas("Data", Caixa, False), Texto)
        Next
    End Sub

    <Fact>
    Public Sub VerificaDatasValidasAnoLectivo_IncluiOsDoisExtremos()
        Dim Inicio As New Date(2024, 9, 1), Fim As New Date(2025, 8, 31)
        Assert.True(Utils.VerificaDatasValidasAnoLectivo(Inicio, Inicio, Fim))
        ' Twenty-three hours into the last day still counts, so the end bound covers its whole
        ' day. One day outside either bound does not count.
        Assert.True(Utils.VerificaDatasValidasAnoLectivo(Fim.AddHours(23), Inicio, Fim))
        Assert.False(Utils.VerificaDatasValidasAnoLectivo(Inicio.AddDays(-1), Inicio, Fim))
        Assert.False(Utils.VerificaDatasValidasAnoLectivo(Fim.AddDays(1), Inicio, Fim))
    End Sub

    <Fact>
    Public Sub FazTexto_PlicasDobradasParaOLiteralDoRelatorio()
        Assert.Equal("Escola D''Ávila", Utils.FazTexto("Escola D'Ávila"))
        Assert.Equal("", Utils.FazTexto(DBNull.Value))
        Assert.Equal("", Utils.FazTexto(Nothing))
    End Sub

    <Fact>
    Public Sub CheckFicheiroUltrapassaTamanhoMaximo_SoAcimaDoLimite()
        ' Against a limit of 2, a size of exactly 2 × 1024 × 1024 is not over, and one more is.
        Assert.False(Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, 2 * 1024 * 1024))
        Assert.True(Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, 2 * 1024 * 1024 + 1))
    End Sub

    <Fact>
    Public Sub VerificaCamposTextoNormal_CampoNumericoVazioDaZero()
        ' A numeric field of blanks becomes "0" and a number is trimmed. A text field of blanks
        ' becomes an empty string.
        Assert.Equal("0", Utils.VerificaCamposTextoNormal("  ", True))
        Assert.Equal("12", Utils.VerificaCamposTextoNormal(" 12 ", True))
        Assert.Equal("", Utils.VerificaCamposTextoNormal("  ", False))
    End Sub

    <Fact>
    Public Sub JuntarVariosPDFsNumSo_TodasAsPaginasPorOrdem()
        ' Each page gets its own width, so the widths read back from the merged document show
        ' which page is which and in what order.
        Dim Larguras = {200, 300, 400}
        Dim PDFs As New List(Of IO.Stream)
        ' There are two source documents, of two pages and one page. The merge must join the files
        ' and also keep the pages of each file in order.
        For Each Grupo In {Larguras.Take(2), Larguras.Skip(2)}
            Dim Documento As New PdfSharp.Pdf.PdfDocument()
            For Each Largura In Grupo
                Documento.AddPage().Width = PdfSharp.Drawing.XUnit.FromPoint(Largura)
            Next
            Dim Fluxo As New IO.MemoryStream()
            ' The False keeps the MemoryStream open after saving, so it can still be handed to the
            ' merge.
            Documento.Save(Fluxo, False)
            PDFs.Add(Fluxo)
        Next
        Dim Junto = PdfSharp.Pdf.IO.PdfReader.Open(New IO.MemoryStream(Utils.JuntarVariosPDFsNumSo(Nothing, PDFs)), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        ' The merged bytes are opened in Import mode, and their page widths, cast to whole points,
        ' must read 200, 300, 400.
        Assert.Equal(Larguras, Junto.Pages.Cast(Of PdfSharp.Pdf.PdfPage)().Select(Function(p) CInt(p.Width.Point)).ToArray())
    End Sub

    ''' <summary>Types keys into the box the way the keyboard does.</summary>
    Private Class CaixaVirgula
        Inherits TextBoxComVirgula
        ''' <summary>
        ''' Raises the box's own key-press handling with the character, as a typed key would. If the
        ''' handler leaves the key unhandled, the character goes in at the caret through
        ''' SelectedText. The return tells whether the key was taken.
        ''' </summary>
        Public Function Escreve(ByVal Tecla As Char) As Boolean
            Dim e As New KeyPressEventArgs(Tecla)
            OnKeyPress(e)
            If Not e.Handled Then SelectedText = e.KeyChar
            Return Not e.Handled
        End Function
    End Class

    <Fact>
    Public Sub TextBoxComVirgula_PontoEscreveVirgulaEUmaSo()
        Dim Caixa As New CaixaVirgula
        ' Typed one at a time, the period ends up as a comma, while the letter and the second
        ' comma are refused, leaving "-12,53".
        For Each Tecla In "-12.5a,3"
            Caixa.Escreve(Tecla)
        Next
        Assert.Equal("-12,53", Caixa.Text)
        Caixa.SelectionStart = 1
        ' With the caret after the existing minus, a second minus is refused.
        Assert.False(Caixa.Escreve("-"c))
    End Sub

    <Fact>
    Public Sub WarningOnDirty_AvisaSoDasAlteracoesDoUtilizador()
        Dim Ecra As New Gizmox.WebGUI.Forms.Panel
        Dim Nome As New Gizmox.WebGUI.Forms.TextBox
        Dim Ativo As New Gizmox.WebGUI.Forms.CheckBox
        Dim Grupo As New Gizmox.WebGUI.Forms.GroupBox
        Dim Gravar As New Gizmox.WebGUI.Forms.Button With {.CustomTemplate = "BtGravarComTexto_Style"}
        Grupo.Controls.Add(Ativo)
        Ecra.Controls.AddRange(New Control() {Nome, Grupo, Gravar})
        ' The save button has its template set and applied before the warning takes it as the
        ' control to mark.
        Gravar.ForceApply()

        Dim Aviso As New WarningOnDirty
        Aviso.SetWarningControl(Gravar)
        Aviso.SetWarningCostumeTemplate("AlertGravarComTexto")
        ' Handlers are attached from the panel down, so the check box inside the group box is
        ' watched too.
        Aviso.SetControlsToHandlerWhenDirty(Ecra)

        ' Filling the screen in code does not count.
        Aviso.SetWarningsToEnableTo(False)
        ' While warnings are off, text set from code leaves the screen out of edit mode and the
        ' button white.
        Nome.Text = "Ana"
        Aviso.SetWarningsToEnableTo(True)
        Assert.False(Aviso.IsInEditMode)
        Assert.Equal(Color.White, Gravar.BackColor)

        ' A field inside a group box counts.
        Ativo.Checked = True
        Assert.True(Aviso.IsInEditMode)
        Assert.Equal(Color.Red, Gravar.BackColor)

        ' After saving, the save button looks as before.
        Aviso.SetOriginalWarningControlTemplate()
        Assert.False(Aviso.IsInEditMode)
        Assert.Equal(Color.White, Gravar.BackColor)
        ' SetOriginalWarningControlTemplate puts the button back to white with the text "Guardar".
        Assert.Equal("Guardar", Gravar.Text)

        ' A field no longer watched does not count.
        Aviso.RemoveControlToHandlerWhenDirty(Nome)
        Nome.Text = "Rui"
        ' After RemoveControlToHandlerWhenDirty, a change to that box no longer turns edit mode
        ' on.
        Assert.False(Aviso.IsInEditMode)
    End Sub
End Class

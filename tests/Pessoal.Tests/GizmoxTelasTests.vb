Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports System.Reflection
Imports SWF = System.Windows.Forms

''' <summary>
''' What the program's screens rely on the Visual WebGUI stand-in for, each through a screen named where it failed, in real
''' windows under Xvfb against the MariaDB of db/.
''' </summary>
Public Class GizmoxTelasTests

    Private Shared Sub Sessao()
        System.Web.HttpContext.Current = Programa.CriaContexto()
        System.Web.HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
    End Sub

    ''' <summary>A message as the window system hands it to the control (WM_KEYDOWN &amp;H100, WM_CHAR &amp;H102).</summary>
    Private Shared Sub Mensagem(Caixa As SWF.Control, Codigo As Integer, Valor As Integer)
        GetType(SWF.Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(Caixa, {SWF.Message.Create(Caixa.Handle, Codigo, New IntPtr(Valor), IntPtr.Zero)})
    End Sub

    Friend Shared Sub Escreve(Caixa As SWF.Control, Texto As String)
        For Each c In Texto
            Mensagem(Caixa, &H102, AscW(c))
        Next
    End Sub

    Friend Shared Sub Enter(Caixa As SWF.Control)
        Mensagem(Caixa, &H100, SWF.Keys.Enter)
        Mensagem(Caixa, &H102, 13)
    End Sub

    Private Shared Function Separadores(Ficha As SWF.Control) As List(Of String)
        Return Ficha.Controls.OfType(Of SWF.TabControl)().Single().TabPages.Cast(Of SWF.TabPage)().Select(Function(t) t.Text).ToList()
    End Function

    ''' <summary>Item 3: a new record (MenuPessoal → Novo) has no Faltas/Abonos tabs; opening a record puts them back in their places.</summary>
    <Fact>
    Public Sub TabsPessoal_SeparadoresEscondidosSaemEVoltam()
        Dim id = PessoalTelasTests.NovaFicha("Teste Separadores " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "")
        Try
            Dim menu = PessoalTelasTests.AbreMenuPessoal()
            PessoalTelasTests.Menu_Botao(menu, "Novo").PerformClick()
            Dim ficha = PessoalTelasTests.Ficha(menu)
            Assert.DoesNotContain("Faltas", Separadores(ficha))
            Assert.DoesNotContain("Abonos", Separadores(ficha))
            Assert.DoesNotContain("Horário", Separadores(ficha))

            PessoalTelasTests.ProcuraFicha(menu, id)
            Assert.Equal({"Identificação", "Profissional", "Fiscal", "Currículo", "Registo Biográfico", "Faltas", "Abonos"}, Separadores(ficha).Take(7))
            menu.FindForm().Close()
        Finally
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

    ''' <summary>Item 4: a teacher's ten pay positions stay when the record is saved from another tab than Profissional.</summary>
    <Fact>
    Public Sub TabsPessoal_GravarNoCurriculoMantemPosicoesRemuneratorias()
        Dim id = PessoalTelasTests.NovaFicha("Teste Posicoes " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Vinculo = 1, FK_CategoriaProfissional = 1 WHERE PK_Pessoal = @id;" &
              "INSERT INTO PessoalEscaloes (IDFuncionario, FK_Escalao, Escalao, Indice, DataAlteracao) SELECT @id, Pk_Escalao, Escalao, Indice, " &
              "IF(Escalao = '1', '2020-09-01', NULL) FROM Escaloes WHERE FK_CategoriaProfissional = -10", SQL.Parameter("id", id))
        Try
            Dim menu = PessoalTelasTests.AbreFicha(id)
            PessoalTelasTests.PreencheSituacao(menu)
            PessoalTelasTests.Separador(menu, "Currículo")
            PessoalTelasTests.Gravar(menu)
            Assert.Empty(SWF.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Assert.Equal(10, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id)).Rows(0)(0)))
            menu.FindForm().Close()
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

    ''' <summary>Item 5: Diversos » Fotos: the photo picked in the upload dialog is saved in the user's session (the save logs the user).</summary>
    <Fact>
    Public Sub MenuFotos_FotoEscolhidaGravadaNaSessao()
        Sessao()
        Dim pk = FaltasTests.NovaPessoa(97501, False)
        Dim foto = IO.Path.Combine(IO.Path.GetTempPath(), "foto_97501.png")
        Using b As New Drawing.Bitmap(300, 150)
            b.Save(foto, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim janela As New Form With {.Size = New Drawing.Size(900, 600)}
        ' The user picks the file in the system's dialog the upload opens.
        Dim escolhe As New SWF.Timer With {.Interval = 100}
        AddHandler escolhe.Tick, Sub()
                                     Dim dialogo = SWF.Application.OpenForms.Cast(Of SWF.Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                     If dialogo Is Nothing Then Return
                                     escolhe.Stop()
                                     Dim escolha = dialogo.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo)
                                     Dim campo = Function(n As String) GetType(SWF.FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(escolha)
                                     CType(campo("fileNameComboBox"), SWF.ComboBox).Text = foto
                                     CType(campo("openSaveButton"), SWF.Button).PerformClick()
                                 End Sub
        Try
            Dim fotos As New MenuFotos With {.Dock = DockStyle.Fill}
            janela.Controls.Add(fotos)
            janela.Show()
            fotos.PopulateForm()
            Dim grelha = fotos.Controls.OfType(Of DataGridView)().Single()
            grelha.CurrentCell = grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single(Function(r) CInt(CType(r.DataBoundItem, DataRowView)("PK_Pessoal")) = pk).Cells(1)
            escolhe.Start()
            fotos.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Nova foto").PerformClick()
            Dim fim = Date.Now.AddSeconds(20)
            Do While SQL.Q(SQL.BdItem.Imagens, "SELECT 1 FROM ImagemPessoal WHERE FK_Pessoal = @p", SQL.Parameter("p", pk)).Rows.Count = 0 AndAlso Date.Now < fim
                SWF.Application.DoEvents() : Threading.Thread.Sleep(20)
            Loop
            Assert.NotNull(fotos.Controls.OfType(Of PictureBox)().Single().Image)
        Finally
            escolhe.Dispose()
            janela.Close()
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM ImagemPessoal WHERE FK_Pessoal = @p", SQL.Parameter("p", pk))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>Item 6: a record's Profissional tab lays its panels one under the other (category and pay positions under the qualifications).</summary>
    <Fact>
    Public Sub TabDadosProfissionais_PaineisUmSobOutro()
        Dim menu = PessoalTelasTests.AbreMenuPessoal()
        Try
            PessoalTelasTests.Menu_Botao(menu, "Novo").PerformClick()
            Dim profissional = PessoalTelasTests.Separador(menu, "Profissional")
            Dim habilitacoes = profissional.Controls.Find("DadosHabilitacoesProfissionalizacao2", True).Single()
            Dim posicao = profissional.Controls.Find("DadosIrsPosicaoRemuneratoria1", True).Single()
            Assert.Equal(habilitacoes.Left, posicao.Left)
            Assert.True(posicao.Top >= habilitacoes.Bottom)
            Assert.All(profissional.Controls.Find("FlowLayoutPanel1", True).Single().Controls.Cast(Of SWF.Control)(), Sub(c) Assert.True(c.Left >= 0))
        Finally
            menu.FindForm().Close()
        End Try
    End Sub

    ''' <summary>Item 7: the absence page's "Venc." dialog lists the records in the columns it adds by name, only the tick editable.</summary>
    <Fact>
    Public Sub JMarcarFaltasDescVencimento_ColunasPorNome()
        Dim j As New JMarcarFaltasDescVencimento With {.Docente = False, .listaFaltasND = New List(Of FaltaNaoDocente) From {
            New FaltaNaoDocente With {.idFaltaFuncionario = 7, .DataFalta = "05-10-2026", .TipoFalta = "F1", .NumeroHoras = 3}}}
        j.PopulateForm()
        j.ShowDialog()
        Dim grelha = j.Controls.OfType(Of DataGridView)().Single()
        Assert.All(grelha.Columns.Cast(Of SWF.DataGridViewColumn)(), Sub(c) Assert.IsAssignableFrom(Of DataGridViewColumn)(c))
        Assert.Equal({False, True, True, True}, grelha.Columns.Cast(Of SWF.DataGridViewColumn)().Select(Function(c) c.ReadOnly))
        Assert.Equal("F1", grelha.Rows(0).Cells("Falta").Value)
        j.Close()
    End Sub

    ''' <summary>Item 8: Vencimentos » Abonos colours each person's row: green for a salary processed in the active month, red for none.</summary>
    <Fact>
    Public Sub ListaPessoalAbonos_CadaLinhaComASuaCor()
        Const P As Integer = 95203
        VencimentosTests.Entra(95299) ' another staff member, with no salary: red
        Dim escola = VencimentosTests.Entra(P)
        Dim v = New InovarServices.Pessoal.VencimentosService().DaVencimentoFuncionario(escola, P, 2026, 3, 111, Nothing, -1, True, "", 0, "", False, -1, False, Nothing, "", False)
        Call New InovarServices.Pessoal.VencimentosService().GravaVencimento(v, escola, 2026, 3, 111, 190, "admin", "")
        Dim mv = VencimentosTests.AbreMenu("tabAbonos")
        Try
            Dim linhas = CType(mv.Controls.Find("DGListaPessoal", True).First(), SWF.DataGridView).Rows.Cast(Of SWF.DataGridViewRow)().ToList()
            Dim cor = Function(r As SWF.DataGridViewRow) r.DefaultCellStyle.ForeColor
            Assert.Equal(Drawing.Color.FromArgb(120, 173, 95), cor(linhas.Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = P)))
            Assert.Contains(linhas, Function(r) cor(r) = Drawing.Color.Red)
        Finally
            mv.FindForm().Close()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", P))
        End Try
    End Sub

    ''' <summary>Item 9: Diversos » React hours: the weekly hours typed in a row fill its months (4 weeks each) and are saved as typed.</summary>
    <Fact>
    Public Sub MenuHorasReact_HorasEscritasPreenchemOsMeses()
        Sessao()
        Dim pk = FaltasTests.NovaPessoa(97901, True)
        Dim ano = CInt(Left(UserHelper.AnoLectivoTexto, 4))
        Dim servico As New InovarServices.Pessoal.PessoalReactService
        servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer) From {pk}, "teste")
        Dim janela As New Form With {.Size = New Drawing.Size(1400, 700)}
        Try
            Dim horas As New MenuHorasReact With {.Dock = DockStyle.Fill}
            janela.Controls.Add(horas)
            janela.Show()
            horas.PopulateForm(1)
            Dim grelha = CType(horas.Controls.Find("DGPessoal", True).Single(), SWF.DataGridView)
            Dim linha = grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalReact)._FKPessoal = pk)
            grelha.CurrentCell = linha.Cells("dgtHorasReact")
            grelha.BeginEdit(True)
            grelha.EditingControl.Text = "5"
            grelha.EndEdit()
            Assert.Equal(20.0, CDbl(linha.Cells("dgtAgosto").Value))

            horas.Controls.Find("btnGravar", True).OfType(Of SWF.Button)().Single().PerformClick()
            Dim gravado = servico.GetPessoalReact(ano, 1, True).Single(Function(d) d._FKPessoal = pk)
            Assert.Equal(5.0, gravado._TotalHoras)
            Assert.Equal(20.0, gravado._Agosto)
        Finally
            janela.Close()
            servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer), "teste")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>Item 10: a new CGA line: the process number and Enter fill in the person's name and CGA number.</summary>
    <Fact>
    Public Sub JCGA_EnterNoProcessoPreencheNomeENumeroCGA()
        Sessao()
        Dim pk = FaltasTests.NovaPessoa(97101, False)
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, NumBeneficiario) VALUES (@p, 2, '5551234')", SQL.Parameter("p", pk))
        Dim j As New JCGA With {.AnoVencimento = 2026, .MesVencimento = 3, .linhaFicheiro = New InovarServices.DALDTOs.DTOLinhaFicheiroCGA With {.Registo_Manual = True, .Numero_Dias = 30}}
        Try
            j.PopulateForm()
            j.ShowDialog()
            Dim processo = j.Controls.Find("txtProcesso", True).Single()
            processo.Text = "97101"
            Enter(processo)
            Assert.Equal("Pessoa 97101", j.Controls.Find("txtNome", True).Single().Text)
            Assert.Equal("5551234", j.Controls.Find("txtNCGA", True).Single().Text)
        Finally
            j.Close()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>The documents search (FrmDocumentos) runs once the typed text is entered, not at each key.</summary>
    <Fact>
    Public Sub FrmDocumentos_PesquisaQuandoOTextoEntra()
        Sessao()
        Dim janela As New Form With {.Size = New Drawing.Size(1000, 600)}
        Try
            Dim consulta As New FrmDocumentos With {.Dock = DockStyle.Fill}
            janela.Controls.Add(consulta)
            janela.Show()
            Dim lista = CType(consulta.Controls.Find("Documentos", True).Single(), ListaDocumentos)
            Dim pesquisa = consulta.Controls.Find("txtSearch", True).Single()
            pesquisa.Text = "regulamen"   ' text set in code searches at once
            Assert.True(lista.Visible)
            lista.Visible = False
            CType(pesquisa, TextBox).SelectionStart = 9
            Escreve(pesquisa, "to")
            Assert.Equal("regulamento", pesquisa.Text)
            Assert.False(lista.Visible)
            Enter(pesquisa)
            Assert.True(lista.Visible)
        Finally
            janela.Close()
        End Try
    End Sub

    ''' <summary>A click on Vencimentos » Guias' grid leaves the scrolling tab where it is (the Ano/Mês/FF bar in view), as
    ''' the browser does; the tab's scroll bar still scrolls it.</summary>
    <Fact>
    Public Sub MenuGuias_CliqueNaGrelhaNaoRolaOSeparador()
        Sessao()
        Dim mv = VencimentosTests.AbreMenu("tabGuias")
        Try
            Dim guias = CType(mv.Controls.Find("MenuGuias1", True).Single(), SWF.ScrollableControl)
            Assert.True(guias.VerticalScroll.Visible)
            guias.Controls.OfType(Of SWF.DataGridView)().Single().Select()
            Assert.Equal(0, guias.VerticalScroll.Value)
            guias.AutoScrollPosition = New Drawing.Point(0, 20)
            Assert.Equal(20, guias.VerticalScroll.Value)
        Finally
            mv.FindForm().Close()
        End Try
    End Sub

    ''' <summary>MenuSIOE's bar buttons, 21 px high, show their text (blue on white), as a browser's button does.</summary>
    <Fact>
    Public Sub MenuSIOE_BotoesDaBarraMostramOTexto()
        Using ecra As New MenuSIOE
            Dim botao = ecra.Controls.Find("btnSaidaTrabalhadores", True).Single()
            Using imagem As New Drawing.Bitmap(botao.Width, botao.Height)
                botao.DrawToBitmap(imagem, New Drawing.Rectangle(0, 0, botao.Width, botao.Height))
                Assert.Contains(Enumerable.Range(0, botao.Width * botao.Height), Function(i) imagem.GetPixel(i Mod botao.Width, i \ botao.Width).B - imagem.GetPixel(i Mod botao.Width, i \ botao.Width).R > 60)
            End Using
        End Using
    End Sub

    ''' <summary>Vencimentos » ADSE » Gerar: JFicheiroADSE's funding-source options show their whole text (the 123 option its
    ''' number, the all-sources one its 242) in the wider font Mono draws, as the browser shows them.</summary>
    <Fact>
    Public Sub JFicheiroADSE_OpcoesMostramOTextoInteiro()
        Sessao()
        Using j As New JFicheiroADSE With {.AnoVencimento = 2026, .MesVencimento = 11, .NomeMesVencimento = "Novembro"}
            j.PopulateForm()
            For Each nome In {"rbtFF123", "rbtFFTodas"}
                Dim opcao = j.Controls.Find(nome, True).Single()
                ' The text's pixels (blue on the light green) at the option's width, then with all the room it could want.
                Dim texto = Function() As Integer
                                Using imagem As New Drawing.Bitmap(opcao.Width, opcao.Height)
                                    opcao.DrawToBitmap(imagem, New Drawing.Rectangle(0, 0, opcao.Width, opcao.Height))
                                    Return Enumerable.Range(0, opcao.Width * opcao.Height).Count(Function(i) CInt(imagem.GetPixel(i Mod opcao.Width, i \ opcao.Width).B) - imagem.GetPixel(i Mod opcao.Width, i \ opcao.Width).R > 60)
                                End Using
                            End Function
                Dim mostrado = texto()
                opcao.Width = 600
                Assert.Equal(texto(), mostrado)
            Next
        End Using
    End Sub

    ''' <summary>Vencimentos » Guias » Nova Guia: once the message of a refused Gravar is read, Escape closes JGuias (the
    ''' keyboard is back on the dialog, as in the browser).</summary>
    <Fact>
    Public Sub JGuias_EscapeDepoisDeUmaMensagemFechaODialogo()
        Sessao()
        Call New InovarServices.Pessoal.UtilVencimentosService().GravaMesActivoVencimento(UserHelper.IDDaEscola, 2026, 11)
        UserHelper.VencimentosAnoActivo = 2026 : UserHelper.VencimentosMesActivo = 11
        Dim janela As New Form With {.Size = New Drawing.Size(1000, 600)}
        Try
            Dim guias As New MenuGuias With {.Dock = DockStyle.Fill}
            janela.Controls.Add(guias)
            janela.Show()
            guias.PopulateForm()
            Dim clica = Sub(c As SWF.Control) GetType(SWF.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
            clica(guias.Controls.OfType(Of SWF.Button)().Single(Function(b) b.Text = "Nova Guia"))
            Dim j = SWF.Application.OpenForms.OfType(Of JGuias)().Last()
            clica(j.Controls.Find("BtGravar", True).Single())
            Dim aviso = SWF.Application.OpenForms.OfType(Of MyOKMessageBox)().Last()
            Assert.Equal("Descrição inválida", aviso.ConteudoMensagem)
            clica(aviso.Controls.OfType(Of SWF.Button)().Single(Function(b) b.Text = "OK"))
            ' The key goes to the control that holds the keyboard, as the display hands it on.
            Dim foco = SWF.Control.FromHandle(CType(GetType(SWF.Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("GetFocus", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing), IntPtr))
            foco?.PreProcessMessage(SWF.Message.Create(foco.Handle, &H100, New IntPtr(SWF.Keys.Escape), IntPtr.Zero))
            Assert.False(j.Visible)
        Finally
            janela.Close()
        End Try
    End Sub

    ''' <summary>"Autorizar todas as faltas" (640×420), centred on the small JAutorizacaoNaoDocente near the screen's corner,
    ''' stays whole on the screen with its "Autorizo" choice.</summary>
    <Fact>
    Public Sub JAutorizarFaltasGenerico_CentradoNumDialogoPequenoFicaNoEcra()
        Using autorizacao As New JAutorizacaoNaoDocente With {.StartPosition = SWF.FormStartPosition.Manual, .Location = New Drawing.Point(22, 22)}
            autorizacao.Show()
            Dim todas As New JAutorizarFaltasGenerico
            todas.PopulateForm(1, "Pessoa", False, Nothing, New List(Of FaltaNaoDocente), 0)
            todas.ShowDialog(autorizacao)
            Assert.True(SWF.Screen.FromControl(todas).WorkingArea.Contains(todas.Bounds))
            todas.Close()
        End Using
    End Sub

    ''' <summary>The button's text pixels (those unlike its background) at its width are those it has with all the room it could want.</summary>
    Private Shared Sub TextoInteiro(Botao As SWF.Control)
        Dim texto = Function() As Integer
                        Using imagem As New Drawing.Bitmap(Botao.Width, Botao.Height)
                            Botao.DrawToBitmap(imagem, New Drawing.Rectangle(0, 0, Botao.Width, Botao.Height))
                            Dim fundo = imagem.GetPixel(3, 3)
                            Return Enumerable.Range(3, Botao.Width - 6).Sum(Function(x) Enumerable.Range(3, Botao.Height - 6).Count(
                                Function(y) Math.Abs(CInt(imagem.GetPixel(x, y).G) - fundo.G) + Math.Abs(CInt(imagem.GetPixel(x, y).R) - fundo.R) > 100))
                        End Using
                    End Function
        Dim mostrado = texto()
        Botao.Dock = SWF.DockStyle.None
        Botao.Width = 600
        Assert.Equal(texto(), mostrado)
    End Sub

    ''' <summary>Pessoal, a person chosen: each report button of the bar (PE001, PE002, ...) shows its whole code in
    ''' Mono's wider font, and the bar's buttons stand side by side in its rows without covering one another.</summary>
    <Fact>
    Public Sub BarraImpressoesIdentificacao_BotoesMostramOCodigoInteiro()
        Dim id = PessoalTelasTests.NovaFicha("Teste Barra " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "")
        Try
            Dim menu = PessoalTelasTests.AbreFicha(id)
            Dim barra = menu.Controls.OfType(Of SplitContainer)().Single().Panel2.Controls.OfType(Of BarraImpressoesIdentificacao)().Single().Controls.OfType(Of FlowLayoutPanel)().Single()
            Dim relatorios = barra.Controls.Cast(Of SWF.Control)().Where(Function(r) r.Visible).ToList()
            Assert.All(relatorios, Sub(r) Assert.DoesNotContain(relatorios, Function(o) o IsNot r AndAlso o.Bounds.IntersectsWith(r.Bounds)))
            For Each botao In relatorios.Select(Function(r) r.Controls.OfType(Of SWF.Button)().Single())
                TextoInteiro(botao)
            Next
            menu.FindForm().Close()
        Finally
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

    ''' <summary>REGISTAR FALTA (JRegistoDocente): "Justificação da falta" shows its whole text, widened about its
    ''' centre between its neighbours, which it does not cover.</summary>
    <Fact>
    Public Sub JRegistoDocente_BotaoMostraOTextoInteiro()
        Sessao()
        Using j As New JRegistoDocente
            j.Show()
            Dim botao = j.Controls.Find("btJustificacao", True).Single()
            Assert.DoesNotContain(botao.Parent.Controls.Cast(Of SWF.Control)(), Function(c) c IsNot botao AndAlso c.Bounds.IntersectsWith(botao.Bounds))
            TextoInteiro(botao)
        End Using
    End Sub

    ''' <summary>Widened check boxes and radio buttons stay inside their parent: EDITAR PERFIL's boxes with the check on
    ''' the right (a new user, as Diversos » Utilizadores » "+" opens it), the Ligação dialog's "Selecionar todos os registos" and Diversos »
    ''' Escola's "Sexo" options in their rows, none over a shown neighbour (the Tesoureiro's "Masculino" hid "Feminino"); Diversos »
    ''' Auxílios' "Criar ficheiros de dados para os Municípios", between hidden buttons, reads whole.</summary>
    <Fact>
    Public Sub ControlosAlargadosFicamNoPai()
        Sessao()
        Using perfil As New JEditarPerfil With {.PK_Utilizador = 0}, ligacao As New JLigacaoDocenteProfessor, janela As New Form With {.Size = New Drawing.Size(1400, 800)}
            perfil.PopulateForm()
            perfil.Show()
            ligacao.Show()
            Dim auxilios As New MenuAuxilios With {.Dock = DockStyle.Fill}
            janela.Controls.AddRange({New DadosEscola, auxilios})
            janela.Show()
            For Each caixa In {"chkIgnoraGestProc", "chkAvaliacaoDesempenho", "chkTodos", "rbtOrgaoGestaoFeminino", "rbtServicoAdministrativoFeminino", "rbtSexoTesoureiroM"}.Select(Function(n) {perfil, ligacao, janela}.SelectMany(Function(f) f.Controls.Find(n, True)).Single())
                Assert.True(caixa.Visible AndAlso caixa.Parent.ClientRectangle.Contains(caixa.Bounds), caixa.Name & " " & caixa.Bounds.ToString())
                Assert.DoesNotContain(caixa.Parent.Controls.Cast(Of SWF.Control)(), Function(c) c IsNot caixa AndAlso c.Visible AndAlso c.Bounds.IntersectsWith(caixa.Bounds))
            Next
            TextoInteiro(auxilios.Controls.Find("btMunicipios", True).Single())
        End Using
    End Sub

    ''' <summary>The Ligação dialog's grid combo opens on the cell's teacher (the first edit no longer ends at once, the cell taking "System.Data.DataRowView"),
    ''' and of two teachers of one name the one picked is saved.</summary>
    <Fact>
    Public Sub JLigacaoDocenteProfessor_EscolhaNaGrelhaGravaODocenteEscolhido()
        Sessao()
        SQL.X(SQL.BdItem.Ident, "DELETE l FROM LigacaoUtilizadorProfessor l JOIN Professor p ON p.Pk_Professor = l.Fk_Professor WHERE p.Nome = 'TesteLig Prof'; DELETE FROM Professor WHERE Nome = 'TesteLig Prof';" &
              "INSERT INTO Professor (Nome) VALUES ('TesteLig Prof'), ('TesteLig Prof'); INSERT INTO LigacaoUtilizadorProfessor (Fk_Utilizador, Fk_Professor) SELECT 98000 + Pk_Professor, Pk_Professor FROM Professor WHERE Nome = 'TesteLig Prof'")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteLig %'; INSERT INTO Pessoal (Nome, Numproc, Docente) VALUES ('TesteLig Ana', 9801, 'S'), ('TesteLig Rui', 9802, 'S')")
        Dim escolhidos As New List(Of Integer) ' the users of the two same-named teachers picked (their order in the list is not set)
        Using ligacao As New JLigacaoDocenteProfessor
            ligacao.PopulateForm()
            ligacao.Show()
            Dim grelha = CType(ligacao.Controls.Find("DGListaProfessores", True).Single(), SWF.DataGridView), coluna = grelha.Columns("dgtcmbNomeProfessor").Index
            Dim linha = Function(nome As String) grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = nome)
            For Each nome In {"TesteLig Ana", "TesteLig Rui"}
                grelha.CurrentCell = linha(nome).Cells(coluna)
                grelha.BeginEdit(True)
                Dim lista = CType(grelha.EditingControl, SWF.ComboBox)
                Assert.Equal("<Associar docente>", lista.Text)
                lista.SelectedIndex = lista.FindStringExact("TesteLig Prof") + If(nome = "TesteLig Rui", 1, 0)
                escolhidos.Add(CInt(CStr(lista.SelectedValue).Split("#"c)(1)))
                grelha.CurrentCell = linha(nome).Cells(0)
            Next
            grelha.CurrentCell = linha("TesteLig Rui").Cells(coluna)
            grelha.BeginEdit(True)
            Assert.Equal(CType(grelha.EditingControl, SWF.ComboBox).FindStringExact("TesteLig Prof") + 1, CType(grelha.EditingControl, SWF.ComboBox).SelectedIndex)
            grelha.CurrentCell = linha("TesteLig Rui").Cells(0)
            ligacao.Controls.Find("btGravar", True).OfType(Of SWF.Button)().Single().PerformClick()
            SWF.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last().AcceptButton.PerformClick()
        End Using
        Assert.Equal(escolhidos, SQL.Q(SQL.BdItem.Pessoal, "SELECT Fk_TabelaUtilizadores FROM Pessoal WHERE Nome LIKE 'TesteLig %' ORDER BY Nome").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    ''' <summary>AUTORIZAR COMUNICAÇÃO (JAutorizacaoDocente, JAutorizacaoNaoDocente) and DESPACHAR FALTA
    ''' (JDespachoDocente): the 24 px options in their 18 px panels show whole within them, not cut to half their height (nor
    ''' Rectificar at the panel's end), and so does the non-teaching dialog's 23 px "Observações:" label.</summary>
    <Fact>
    Public Sub JAutorizacaoEDespacho_OpcoesInteirasNoPainel()
        Sessao()
        For Each dialogo As SWF.Form In {New JAutorizacaoDocente, New JDespachoDocente, New JAutorizacaoNaoDocente}
            Using dialogo
                dialogo.Show()
                For Each opcao In {"rdbAutorizo", "rdbNaoAutorizo", "rdbDeferido", "rdbIndeferido", "rdbRectificar", "Label1"}.SelectMany(Function(n) dialogo.Controls.Find(n, True))
                    Assert.True(opcao.Parent.ClientRectangle.Contains(opcao.Bounds), opcao.Name & " " & opcao.Bounds.ToString())
                Next
            End Using
        Next
    End Sub

    ''' <summary>Registo Biográfico » a service period (JTempoServico) » "+": the absence edit panel under the grid shows its whole
    ''' "Dias / Tempos / A Descontar" row, within the box, which stays where it was.</summary>
    <Fact>
    Public Sub JTempoServico_LinhaDaFaltaInteiraNoPainel()
        Sessao()
        Using j As New JTempoServico With {.NovoRegisto = True, ._FK_Funcionario = 1, .Docente = True}
            j.PopulateForm(False)
            j.Show()
            Dim caixa = j.Controls.Find("SplitContainer1", True).Single(), antes = caixa.Bounds
            CType(j.Controls.Find("btNovaFalta", True).Single(), SWF.Button).PerformClick()
            Dim linha = j.Controls.Find("FlowLayoutPanel11", True).Single()
            Assert.True(linha.Parent.ClientRectangle.Contains(linha.Bounds), linha.Bounds.ToString())
            Assert.Equal(antes, caixa.Bounds)
        End Using
    End Sub

    ''' <summary>A service period opened a second time (JTempoServico) opens where the first opened, as WebGUI opens a dialog, not
    ''' 22 px further on as Mono places each new window.</summary>
    <Fact>
    Public Sub JTempoServico_ReabertoNoMesmoLugar()
        Sessao()
        Dim lugares = Enumerable.Range(0, 2).Select(Function(i)
                                                        Using j As New JTempoServico With {.NovoRegisto = True, ._FK_Funcionario = 1, .Docente = True}
                                                            j.PopulateForm(False)
                                                            j.Show()
                                                            Return j.Location
                                                        End Using
                                                    End Function).ToList()
        Assert.Equal(lugares(0), lugares(1))
    End Sub

    ''' <summary>Diversos » Tabelas: the styled "+" button shows its picture (Resources\Icons\add.png beside the program), a green
    ''' cross, not the blank square of a missing file.</summary>
    <Fact>
    Public Sub TabTabelas_BotaoAdicionarMostraOIcone()
        Sessao()
        Using ecra As New Form, tab As New TabTabelas
            ecra.Controls.Add(tab)
            ecra.Show()
            Dim imagem = DirectCast(tab.Controls.Find("btNovoTipoDeFalta", True).Single().BackgroundImage, Drawing.Bitmap)
            Assert.Contains(Enumerable.Range(0, imagem.Width * imagem.Height), Function(i) imagem.GetPixel(i Mod imagem.Width, i \ imagem.Width).G - imagem.GetPixel(i Mod imagem.Width, i \ imagem.Width).R > 60)
        End Using
    End Sub

    ''' <summary>Exportação Dados » React: the tabs, hidden until an axis is picked while the page grew to the window, take the
    ''' page's width when shown, FSE03's grid lies whole within them (its last columns were past their edge), and its scroll bar taken to
    ''' its end shows its last column.</summary>
    <Fact>
    Public Sub MenuReact_SeparadoresMostradosComALarguraDaPagina()
        Sessao()
        Dim eixo = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO ReactEixo (FK_Escola, Descricao) VALUES (@e, 'Eixo Largura'); SELECT LAST_INSERT_ID()", SQL.Parameter("e", UserHelper.IDDaEscola)).Rows(0)(0))
        Try
            Using janela As New Form With {.Size = New Drawing.Size(1600, 700)}
                Dim react As New MenuReact With {.Dock = DockStyle.Fill}
                janela.Controls.Add(react)
                janela.Show()
                react.PopulateForm()
                CType(react.Controls.Find("cmbEixo", True).Single(), ComboBox).SelectedValue = eixo
                Dim separadores = CType(react.Controls.Find("TabP", True).Single(), SWF.TabControl)
                separadores.SelectedTab = separadores.TabPages.Cast(Of SWF.TabPage)().Single(Function(t) t.Text = "Vencimentos")
                Dim grelha = CType(react.Controls.Find("MenuFSE031", True).Single().Controls.Find("DGPessoal", True).Single(), SWF.DataGridView)
                Assert.Equal(separadores.Parent.ClientSize.Width, separadores.Width)
                Assert.True(separadores.RectangleToScreen(separadores.ClientRectangle).Contains(grelha.RectangleToScreen(grelha.ClientRectangle)))
                Dim barra = CType(GetType(SWF.DataGridView).GetProperty("HorizontalScrollBar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grelha), SWF.ScrollBar)
                barra.Value = barra.Maximum - barra.LargeChange + 1
                GetType(SWF.ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(barra, {New SWF.ScrollEventArgs(SWF.ScrollEventType.Last, barra.Value)})
                Dim ultima = grelha.Columns("dgtCmbTipoPagamento")
                Assert.True(grelha.ClientRectangle.Contains(grelha.GetColumnDisplayRectangle(ultima.Index, False)))
            End Using
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ReactEixo WHERE PK_ReactEixo = @e", SQL.Parameter("e", eixo))
        End Try
    End Sub

    ''' <summary>Exportações » React » FSE03: a date typed without dashes in "Data Pagam." is in the grid and saved as
    ''' the screen's handler writes it, dd-MM-yyyy (Mono wrote the typed text back over the value a grid's handler gives the cell it validates).</summary>
    <Fact>
    Public Sub MenuFSE03_DataEscritaSemTracosGravadaComTracos()
        Sessao()
        Dim ano = CInt(Left(UserHelper.AnoLectivoTexto, 4))
        Dim pk = FaltasTests.NovaPessoa(97903, True)
        Dim eixo = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO ReactEixo (FK_Escola, Descricao) VALUES (@e, 'Eixo Datas'); SELECT LAST_INSERT_ID()", SQL.Parameter("e", UserHelper.IDDaEscola)).Rows(0)(0))
        Try
            Call New InovarServices.Pessoal.PessoalReactService().SavePessoalReact_Afeto(ano, eixo, New List(Of Integer) From {pk}, "teste")
            Using janela As New Form With {.Size = New Drawing.Size(1400, 700)}
                Dim fse As New MenuFSE03 With {.Dock = DockStyle.Fill}
                janela.Controls.Add(fse)
                janela.Show()
                fse.PopulateForm(eixo, "Eixo Datas")
                CType(fse.Controls.Find("cmbAnoMes", True).Single(), ComboBox).SelectedValue = ano + 1 & "##3"
                Dim grelha = CType(fse.Controls.Find("DGPessoal", True).Single(), SWF.DataGridView)
                Dim linha = grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single()
                grelha.CurrentCell = linha.Cells("dgtDataPagamento")
                grelha.BeginEdit(True)
                Escreve(grelha.EditingControl, "30112026")
                grelha.CurrentCell = linha.Cells(0)
                Assert.Equal("30-11-2026", linha.Cells("dgtDataPagamento").Value)
                fse.Controls.Find("btnGravar", True).OfType(Of SWF.Button)().Single().PerformClick()
            End Using
            Assert.Equal("30-11-2026", SQL.Q(SQL.BdItem.Pessoal, "SELECT DataComprovPagamento FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e", SQL.Parameter("e", eixo)).Rows(0)(0))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e; DELETE FROM PessoalReact WHERE FK_ReactEixo = @e; DELETE FROM ReactEixo WHERE PK_ReactEixo = @e; DELETE FROM Pessoal WHERE PK_Pessoal = @p",
                  SQL.Parameter("e", eixo), SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>A grid's horizontal scroll bar taken to its end shows the columns from the first whose rest fits, no further: the staff
    ''' list of Pessoal, whose bar (Mono's range counts the row headers) went past its columns, showed "D" alone beside an empty space,
    ''' "Nome" scrolled out though it fits.</summary>
    <Fact>
    Public Sub MenuPessoal_BarraDaListaNoFimMostraAsUltimasColunas()
        Dim menu = PessoalTelasTests.AbreMenuPessoal()
        Try
            Dim grelha = PessoalTelasTests.Controlo(Of DataGridView)(menu, "DGListaProfessores")
            SWF.Application.DoEvents()
            Dim barra = CType(GetType(SWF.DataGridView).GetProperty("HorizontalScrollBar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grelha), SWF.ScrollBar)
            barra.Value = barra.Maximum - barra.LargeChange + 1
            GetType(SWF.ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(barra, {New SWF.ScrollEventArgs(SWF.ScrollEventType.Last, barra.Value)})
            Dim nome = grelha.Columns("Nome")
            Assert.Equal(nome.Width, grelha.GetColumnDisplayRectangle(nome.Index, False).Width)
            Assert.True(grelha.ClientRectangle.Contains(grelha.GetColumnDisplayRectangle(grelha.Columns("Docente").Index, False)))
        Finally
            menu.FindForm().Close()
            PessoalTelasTests.Apaga()
        End Try
    End Sub

    ''' <summary>A hidden anchored control keeps its margins also through a parent too small to hold them: the record's Documentos tab,
    ''' whose documents list (hidden until a category is picked) passed through a page of 44 x 0 px as the record was built, shows within
    ''' the tab (it ran 77 px past the tab's bottom, the last documents and the end of its scroll bar out of reach).</summary>
    <Fact>
    Public Sub MenuPessoal_DocumentosDaCategoriaDentroDoSeparador()
        Dim id = PessoalTelasTests.NovaFicha("Teste Documentos " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "")
        Try
            Dim menu = PessoalTelasTests.AbreFicha(id)
            Dim separador = PessoalTelasTests.Separador(menu, "Documentos")
            Dim categorias = PessoalTelasTests.Controlo(Of ComboBox)(separador, "cmbCategorias")
            categorias.SelectedIndex = categorias.FindStringExact("Circulares")
            Dim lista = PessoalTelasTests.Controlo(Of ListaDocumentos)(separador, "Documentos")
            Assert.True(lista.Visible)
            Assert.True(lista.Parent.ClientRectangle.Contains(lista.Bounds), lista.Bounds.ToString() & " in " & lista.Parent.ClientRectangle.ToString())
            menu.FindForm().Close()
        Finally
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

    ''' <summary>Diversos » Exportação Dados » REACT » Distribuição de Horas: hours typed with a decimal point leave the cell and reach the screen's
    ''' CellValidated, which writes them with a comma and fills the months (Mono read the text as the cell's former Double, refused
    ''' "2.5" and kept the edit box open, the handler never run); Escape leaves an edit with the keys on the grid, so that a click on a
    ''' cell and typing start an edit (Mono dropped the edit box that held the keys: the keys typed next were lost until a double-click).</summary>
    <Fact>
    Public Sub MenuHorasReact_PontoDecimalEEscapeNaGrelha()
        Sessao()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-PT")
        Dim pk = FaltasTests.NovaPessoa(97904, True)
        Dim ano = CInt(Left(UserHelper.AnoLectivoTexto, 4))
        Dim servico As New InovarServices.Pessoal.PessoalReactService
        servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer) From {pk}, "teste")
        Try
            Using janela As New Form With {.Size = New Drawing.Size(1400, 700)}
                Dim horas As New MenuHorasReact With {.Dock = DockStyle.Fill}
                janela.Controls.Add(horas)
                janela.Show()
                horas.PopulateForm(1)
                Dim grelha = CType(horas.Controls.Find("DGPessoal", True).Single(), SWF.DataGridView)
                Dim linha = grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalReact)._FKPessoal = pk)
                grelha.CurrentCell = linha.Cells("dgtHorasReact")
                grelha.BeginEdit(True)
                Escreve(grelha.EditingControl, "2.5")
                grelha.CurrentCell = linha.Cells("dgtNome")
                Assert.False(linha.Cells("dgtHorasReact").IsInEditMode)
                Assert.Equal("2,5", linha.Cells("dgtHorasReact").Value)
                Assert.Equal(10.0, CDbl(linha.Cells("dgtAgosto").Value))
                grelha.CurrentCell = linha.Cells("dgtSetembro")
                grelha.BeginEdit(True)
                Dim caixa = grelha.EditingControl
                caixa.Focus()
                Escreve(caixa, "7")
                caixa.PreProcessMessage(SWF.Message.Create(caixa.Handle, &H100, New IntPtr(SWF.Keys.Escape), IntPtr.Zero))
                Assert.False(grelha.IsCurrentCellInEditMode)
                Assert.True(grelha.Focused)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer), "teste")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>Letters typed in a month of Distribuição de Horas, then Enter, show the program's error message (the
    ''' screen's CellValidated throws on them), and the edit ends with the month holding the hours the totals count (Mono's commit made
    ''' the error a DataError that nothing handled: the edit box stayed open without a word, and the typed text stayed in the cell).</summary>
    <Fact>
    Public Sub MenuHorasReact_LetrasNumMesMostramOErro()
        Sessao()
        Dim pk = FaltasTests.NovaPessoa(97905, True)
        Dim ano = CInt(Left(UserHelper.AnoLectivoTexto, 4))
        Dim servico As New InovarServices.Pessoal.PessoalReactService
        servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer) From {pk}, "teste")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalReact SET Setembro = 240 WHERE FK_Pessoal = @p", SQL.Parameter("p", pk))
        Dim horas As New MenuHorasReact With {.Dock = DockStyle.Fill}
        Dim janela As New Form With {.Size = New Drawing.Size(1400, 700)}
        janela.Controls.Add(horas)
        Dim grelha = CType(horas.Controls.Find("DGPessoal", True).Single(), SWF.DataGridView)
        Dim setembro As SWF.DataGridViewCell = Nothing
        Try
            GizmoxTests.NoPrograma(janela,
                Sub()
                    horas.PopulateForm(1)
                    setembro = grelha.Rows.Cast(Of SWF.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalReact)._FKPessoal = pk).Cells("dgtSetembro")
                    grelha.CurrentCell = setembro
                    grelha.BeginEdit(True)
                    Escreve(grelha.EditingControl, "abc")
                    GizmoxTests.Carrega(grelha.EditingControl, SWF.Keys.Enter)
                End Sub,
                Sub()
                    Assert.Single(SWF.Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "Erro"))
                    Assert.False(grelha.IsCurrentCellInEditMode)
                    Assert.Equal(240.0, CDbl(setembro.Value))
                End Sub)
        Finally
            servico.SavePessoalReact_Afeto(ano, 1, New List(Of Integer), "teste")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pk))
        End Try
    End Sub

    ''' <summary>A flow column that neither wraps nor scrolls holds its controls with no space between them, as designed: a teacher's
    ''' Profissional tab, scrolled to its end, shows the Cessação row whole (five sections with Mono's margins ran 12 px past the
    ''' panel, which cut the row to a sliver under the status bar).</summary>
    <Fact>
    Public Sub MenuPessoal_CessacaoDoDocenteVisivelNoFimDoSeparador()
        Dim id = PessoalTelasTests.NovaFicha("Teste Cessacao " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "")
        Try
            Dim menu = PessoalTelasTests.AbreFicha(id)
            Dim pagina = PessoalTelasTests.Separador(menu, "Profissional").Controls.OfType(Of TabDadosProfissionais)().Single()
            pagina.AutoScrollPosition = New Drawing.Point(0, pagina.DisplayRectangle.Height)
            SWF.Application.DoEvents()
            For Each nome In {"cmbCessacao", "txtDataCessecao", "txtObservacoesCessacao"}
                Dim caixa = pagina.Controls.Find(nome, True).Single()
                Dim visivel = caixa.RectangleToScreen(caixa.ClientRectangle)
                Dim c = caixa.Parent
                Do While c IsNot pagina.Parent
                    visivel.Intersect(c.RectangleToScreen(c.ClientRectangle))
                    c = c.Parent
                Loop
                Assert.Equal(caixa.RectangleToScreen(caixa.ClientRectangle), visivel)
            Next
            menu.FindForm().Close()
        Finally
            PessoalTelasTests.Apaga(id)
        End Try
    End Sub

End Class

Imports System.Reflection
Imports System.Web
Imports System.Windows.Forms
Imports Pessoal

''' <summary>Screens of the program built on the Visual WebGUI stand-in, in real windows under Xvfb.</summary>
<Collection("Sessao")>
Public Class GizmoxTests

    Private Shared Sub Entrar()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
    End Sub

    ''' <summary>The user's input to the control, queued as the display queues it: a click (left button pressed and released), a double click or a key.</summary>
    Friend Shared Sub Carrega(c As Control, Optional tecla As Keys = Keys.None, Optional duplo As Boolean = False)
        Dim msg = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
        Dim poe = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(IntPtr), msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        For Each m In If(tecla <> Keys.None, {&H100}, If(duplo, {&H201, &H202, &H203, &H202}, {&H201, &H202}))
            poe.Invoke(Nothing, {c.Handle, [Enum].ToObject(msg, m), New IntPtr(If(tecla = Keys.None, If(m = &H201 OrElse m = &H203, 1, 0), CInt(tecla))), New IntPtr(5 Or 5 << 16)})
        Next
    End Sub

    ''' <summary>
    ''' Runs the steps in the program's own message loop (Programa.Corre) over a main window, each after the events
    ''' before it are handled; a step's failed assertion, or a program that ends before the last step, fails the test.
    ''' A loaded machine may handle those events later: a step that fails is tried again on the next ticks for 10 s.
    ''' </summary>
    Friend Shared Sub NoPrograma(janela As Form, ParamArray passos As Action())
        Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
        Dim falha As Exception = Nothing
        Dim i = 0
        Dim falhaDesde As Date? = Nothing
        Dim relogio As New Timer With {.Interval = 300}
        AddHandler relogio.Tick, Sub()
                                     Try
                                         passos(i)()
                                         i += 1 : falhaDesde = Nothing
                                     Catch ex As Exception
                                         If falhaDesde Is Nothing Then falhaDesde = Now
                                         If (Now - falhaDesde.Value).TotalSeconds < 10 Then Return
                                         falha = ex : i = passos.Length
                                     End Try
                                     If i < passos.Length Then Return
                                     relogio.Stop()
                                     Application.ExitThread()
                                 End Sub
        AddHandler janela.Shown, Sub() relogio.Start()
        Programa.Corre(janela)
        relogio.Dispose()
        Application.OpenForms.Cast(Of Form)().Except(antes).ToList().ForEach(Sub(f) f.Dispose())
        If falha IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(falha).Throw()
        Assert.Equal(passos.Length, i)
    End Sub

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

    <Fact>
    Public Sub JDiversos_Abonos_OTamanhoDesenhadoEAAreaDaJanelaEOGravarCabe()
        Using janela As New JDiversos_Abonos()
            janela.Show()
            Assert.Equal(New Drawing.Size(326, 91), janela.ClientSize)
            Assert.True(janela.ClientRectangle.Contains(InicioTests.Campo(Of Control)(janela, "CmdGravar").Bounds))
        End Using
    End Sub

    <Fact>
    Public Sub Inicial_EncheOEcraComoAPaginaDoBrowser()
        Try
            Dim inicial = InicioTests.AbreInicial()
            Assert.Equal(Screen.PrimaryScreen.WorkingArea, inicial.Bounds)
            Assert.True(inicial.ClientRectangle.Contains(InicioTests.Campo(Of Control)(inicial, "PnlFooter").Bounds))
        Finally
            InicioTests.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub Inicial_ABandaVerdeFicaAtrasDosNomesDoCabecalho()
        Try
            Dim inicial = InicioTests.AbreInicial()
            Dim c = InicioTests.Campo(Of Cabecalho)(inicial, "C")
            Dim banda = InicioTests.Campo(Of Control)(inicial, "PnlHeader")
            Assert.Equal(Drawing.ColorTranslator.FromHtml("#579b00"), banda.BackColor)
            Assert.Equal(banda.BackColor, InicioTests.Campo(Of Control)(c.IdentificaEscola, "lblNomeEscola").BackColor)
            Assert.Equal(banda.BackColor, InicioTests.Campo(Of Control)(c.IdentificaPessoal, "lblNome").BackColor)
            Assert.True(banda.Visible AndAlso banda.Height >= c.IdentificaPessoal.Height)
        Finally
            InicioTests.FechaTudo()
        End Try
    End Sub

    ''' <summary>The news, which the code disposes as it shows them, stay until closed, also after an upload (the system's file
    ''' dialog, a modal loop, which ends Mono's Application.MessageLoop).</summary>
    <Fact>
    Public Sub Noticias_AJanelaQueOCodigoDescartaAoMostrarFicaAteSeFechar()
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Noticias")
        IO.Directory.CreateDirectory(pasta)
        IO.File.WriteAllText(IO.Path.Combine(pasta, "aviso.txt"), "aviso")
        Dim barra As New i9.SingleSession.UI.BarraCabecalho With {.Dock = DockStyle.Top}
        Dim janela As New Form With {.Size = New Drawing.Size(800, 600)}
        janela.Controls.Add(barra)
        Dim noticias As Form = Nothing
        Try
            NoPrograma(janela,
                Sub() Call New Gizmox.WebGUI.Forms.OpenFileDialog().ShowDialog(),
                Sub() CType(Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "DialogForm").CancelButton, Button).PerformClick(),
                Sub() Carrega(InicioTests.Campo(Of Control)(barra, "btnNotificacoes")),
                Sub()
                    noticias = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith("Notícias"))
                    Assert.True(noticias.Visible)
                    Assert.False(janela.Enabled)
                    Carrega(noticias.Controls(0), Keys.Escape)
                End Sub,
                Sub() Assert.True(noticias.IsDisposed AndAlso janela.Enabled))
        Finally
            IO.Directory.Delete(pasta, True)
        End Try
    End Sub

    ''' <summary>A news file (Inicial shows the news on entering) and a manual (the header's Ajuda) double-clicked in their lists
    ''' land in the downloads folder as they are, with no error box ("Access denied": there is no program here to open them).</summary>
    <Fact>
    Public Sub NoticiasEAjuda_OFicheiroDuploClicadoVaiParaOsDownloads()
        Entrar()
        Call New Inicial.FirstLogOn().SaveDate(Date.Today)
        Dim base = AppDomain.CurrentDomain.BaseDirectory
        Dim noticia = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(base, "Noticias")).FullName, "Notícia férias.txt")
        IO.File.WriteAllText(noticia, "Férias de 2026: até 31 de março.")
        Dim manual = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(base, "Manuais")).FullName, "Manual.pdf")
        IO.File.Copy(IO.Path.Combine(base, "MISI_Util", "Medidata.pdf"), manual, True)
        Dim downloads = IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, Global.System.Configuration.ConfigurationManager.AppSettings("PastaDownloads")))
        For Each f In {noticia, manual}
            IO.File.Delete(IO.Path.Combine(downloads, IO.Path.GetFileName(f)))
        Next
        Dim inicial As New Inicial
        Dim abre = Sub(titulo As String)
                       Carrega(Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith(titulo)).Controls(0), duplo:=True)
                   End Sub
        Dim recebido = Sub(f As String)
                           Assert.Empty(Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "Erro"))
                           Assert.Equal(IO.File.ReadAllBytes(f), IO.File.ReadAllBytes(IO.Path.Combine(downloads, IO.Path.GetFileName(f))))
                       End Sub
        Try
            NoPrograma(inicial,
                Sub() abre("Notícias"),
                Sub()
                    recebido(noticia)
                    Carrega(Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith("Notícias")).Controls(0), Keys.Escape)
                End Sub,
                Sub() Carrega(InicioTests.Campo(Of Control)(InicioTests.Campo(Of Control)(inicial, "_barraCabecalho"), "btnAjuda")),
                Sub() abre("Manuais"),
                Sub() recebido(manual))
        Finally
            IO.Directory.Delete(IO.Path.GetDirectoryName(noticia), True)
            IO.Directory.Delete(IO.Path.GetDirectoryName(manual), True)
        End Try
    End Sub

    ''' <summary>An error in a double-click (a news file gone from the folder once the list showed it, the pointer on the list
    ''' as the user's is) is shown once and the list lets the mouse go, so the box's OK is the box's, and a later click on the list is a
    ''' click (Mono left the mouse with the list counting a double click: each OK, and each click, raised the error again).</summary>
    <Fact>
    Public Sub Noticias_UmErroNoDuploCliqueDeixaORatoParaOAviso()
        Entrar()
        Call New Inicial.FirstLogOn().SaveDate(Date.Today)
        Dim noticia = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Noticias")).FullName, "Notícia.txt")
        IO.File.WriteAllText(noticia, "Férias")
        Dim lista As Control = Nothing
        Try
            NoPrograma(New Inicial,
                Sub()
                    lista = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith("Notícias")).Controls(0)
                    IO.File.Delete(noticia)
                    Cursor.Position = lista.PointToScreen(New Drawing.Point(5, 5))
                    Carrega(lista, duplo:=True)
                End Sub,
                Sub()
                    Dim erro = Application.OpenForms.OfType(Of MyOKMessageBox)().Single(Function(m) m.TituloMensagem = "Erro")
                    Assert.False(lista.Capture)
                    erro.AcceptButton.PerformClick()
                End Sub,
                Sub() Carrega(lista),
                Sub() Assert.Empty(Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "Erro")))
        Finally
            IO.Directory.Delete(IO.Path.GetDirectoryName(noticia), True)
        End Try
    End Sub

    ''' <summary>The choosers that close themselves in an option's CheckedChanged (PE001's, and PE033's while its progress window
    ''' handles events) end the click without an error.</summary>
    <Fact>
    Public Sub PE01_OEscolhedorQueSeFechaNoBotaoDeOpcaoEscreveOPdfEOProgramaContinua()
        Entrar()
        Dim nome = "Ana " & Guid.NewGuid().ToString("N").Substring(0, 6)
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'S', 900)", InovarMais.Core.SQL.Parameter("n", nome))
        Dim pdf = IO.Path.Combine(IO.Path.GetFullPath(Global.System.Configuration.ConfigurationManager.AppSettings("PastaDownloads")), "PE001.pdf")
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        ReportingHelper.Reporting_Bancos_AnoSeleccionado = 2033 : ReportingHelper.Reporting_Bancos_MesSeleccionado = 2
        Dim escolha As Form = Nothing
        Dim escolhe As Action(Of Control, String) = Sub(relatorio, opcao)
                                                        InicioTests.Campo(Of Button)(relatorio, "cmdReport").PerformClick()
                                                        escolha = Application.OpenForms.Cast(Of Form)().Last()
                                                        Carrega(InicioTests.Campo(Of Control)(escolha, opcao))
                                                    End Sub
        Dim semErro As Action = Sub()
                                    Assert.True(escolha.IsDisposed)
                                    Assert.Empty(Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "Erro"))
                                End Sub
        NoPrograma(New Form With {.Size = New Drawing.Size(800, 600)},
            Sub() escolhe(New PE01, "rbtPDF"),
            Sub()
                semErro()
                Assert.Contains(nome.Replace(" ", ""), String.Join("", UglyToad.PdfPig.PdfDocument.Open(pdf).GetPages().Select(Function(p) p.Text)).Replace(" ", ""))
            End Sub,
            Sub() escolhe(New PE33, "rbtTodas"), ' closes itself while the report's progress window handles events
            semErro)
    End Sub

    ''' <summary>The "?" list of the staff report bar prints the report chosen (PE006) through its button, which the list
    ''' clicks once it has closed itself, also when the list is sorted; a report's chooser so opened (PE001's) takes the keyboard, and Escape closes it.</summary>
    <Fact>
    Public Sub ListaRelatorios_ImprimeOEscolhido()
        Entrar()
        Dim nome = "Rui " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = CInt(InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'N', 901); SELECT LAST_INSERT_ID()", InovarMais.Core.SQL.Parameter("n", nome)).Rows(0)(0))
        Dim pdf = IO.Path.Combine(IO.Path.GetFullPath(Global.System.Configuration.ConfigurationManager.AppSettings("PastaDownloads")), "PE006.pdf")
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Dim barra As New BarraImpressoesIdentificacao With {.Dock = DockStyle.Top}
        Dim janela As New Form With {.Size = New Drawing.Size(1200, 600)}
        janela.Controls.Add(barra)
        Dim escolhe = Sub(relatorio As String)
                          Dim lista = Application.OpenForms.OfType(Of ListaRelatorios)().Single()
                          Dim grelha = InicioTests.Campo(Of DataGridView)(lista, "DGRelatorios")
                          grelha.Sort(grelha.Columns(0), System.ComponentModel.ListSortDirection.Descending) ' as a click on the header sorts it
                          grelha.CurrentCell = grelha.Rows.Cast(Of DataGridViewRow)().Single(Function(r) relatorio.Equals(r.Cells(0).Value)).Cells(0)
                          Carrega(InicioTests.Campo(Of Control)(lista, "BtImprimir"))
                      End Sub
        Dim escolha As Form = Nothing
        NoPrograma(janela,
            Sub() Carrega(InicioTests.Campo(Of Control)(barra, "btListagemReports")),
            Sub() escolhe("PE006"),
            Sub() Assert.Contains(nome.Replace(" ", ""), String.Join("", UglyToad.PdfPig.PdfDocument.Open(pdf).GetPages().Select(Function(p) p.Text)).Replace(" ", "")),
            Sub() Carrega(InicioTests.Campo(Of Control)(barra, "btListagemReports")),
            Sub() escolhe("PE001"),
            Sub()
                ' PE001's chooser, opened by the list as it closes, takes the keyboard: Escape closes it.
                escolha = Application.OpenForms.OfType(Of EscolherDadosP001)().Single()
                Dim foco = Control.FromHandle(CType(GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("GetFocus", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing), IntPtr))
                Assert.Same(escolha, foco?.FindForm())
                Carrega(foco, Keys.Escape)
            End Sub,
            Sub() Assert.True(Not escolha.Visible AndAlso janela.Enabled))
    End Sub

    ''' <summary>Vencimentos » Abonos » Processamento automático, closed after a run: its closing handler refills the salary
    ''' list in the user's session and the person open stays current.</summary>
    <Fact>
    Public Sub JVencimentoAutomatico_FechadoDepoisDeCorrerRepoeALista()
        Const P As Integer = 95211
        VencimentosTests.Entra(P)
        Dim mv As New MenuVencimentos
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        janela.Controls.Add(mv)
        Dim lista As DataGridView = Nothing, auto As JVencimentoAutomatico = Nothing
        Dim linha = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = P)
        NoPrograma(janela,
            Sub()
                mv.PopulateForm()
                Dim separadores = CType(mv.Controls.Find("TabVencimentos", True).Single(), TabControl)
                separadores.SelectedTab = CType(separadores.Controls.Find("tabAbonos", False).Single(), TabPage)
                lista = CType(mv.Controls.Find("DGListaPessoal", True).First(), DataGridView)
                lista.CurrentCell = linha(lista).Cells(1)
                Carrega(mv.Controls.Find("btnVencAutomaticos", True).First())
            End Sub,
            Sub()
                auto = Application.OpenForms.OfType(Of JVencimentoAutomatico)().Single()
                linha(InicioTests.Campo(Of DataGridView)(auto, "DGListaProfessores")).Cells(3).Value = True
                InicioTests.Campo(Of Button)(auto, "btProcessar").PerformClick()
                InicioTests.Campo(Of Button)(Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Single(), "btSim").PerformClick()
            End Sub,
            Sub() Carrega(auto.Controls(0), Keys.Escape),
            Sub()
                Assert.False(auto.Visible)
                Assert.Empty(Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "Erro"))
                Assert.Equal(P, CType(lista.CurrentRow.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal)
            End Sub)
    End Sub

    ''' <summary>The header's Dashboard shows the dashboard that Inicial shows twice; Minimizar (or Escape) closes it, the main
    ''' window takes input again, and the Dashboard opens again on the same form.</summary>
    <Fact>
    Public Sub Dashboard_MinimizarDevolveAJanela()
        Entrar()
        Call New Inicial.FirstLogOn().SaveDate(Date.Today) ' shown today already: it opens only from the header
        Dim inicial As New Inicial
        Dim dash As Form = Nothing
        Dim abre As Action = Sub() Carrega(InicioTests.Campo(Of Control)(InicioTests.Campo(Of Control)(inicial, "_barraCabecalho"), "btnDashboard"))
        Dim fechado As Action = Sub() Assert.True(Not dash.Visible AndAlso inicial.Enabled AndAlso Not Application.OpenForms.OfType(Of PessoalDashboard.JShowDash)().Any())
        Dim aberto As Action = Sub()
                                   Assert.Empty(Application.OpenForms.OfType(Of MyOKMessageBox)())
                                   Assert.Same(dash, Application.OpenForms.OfType(Of PessoalDashboard.JShowDash)().Single())
                                   Assert.True(dash.Visible AndAlso Not inicial.Enabled)
                               End Sub
        NoPrograma(inicial,
            Sub() Application.OpenForms.OfType(Of MyOKMessageBox)().ToList().ForEach(Sub(m) m.Close()),
            abre,
            Sub()
                dash = Application.OpenForms.OfType(Of PessoalDashboard.JShowDash)().Single()
                Assert.Same(inicial, dash.Owner)
                Carrega(dash.Controls.Find("btnMinimizar", False).Single())
            End Sub,
            fechado, abre,
            Sub()
                aberto()
                Carrega(dash.Controls(0), Keys.Escape)
            End Sub,
            fechado, abre, aberto)
    End Sub

    ''' <summary>IGEFE portal, a service period double-clicked opens read-only in JTempoServicoIgefe, which disables itself and
    ''' so leaves the keyboard on the disabled main window: Escape there closes it, and the main window takes input again.</summary>
    <Fact>
    Public Sub PortalIGEFE_TempoServicoSoDeLeituraFechaComEscape()
        Entrar()
        Call New Inicial.FirstLogOn().SaveDate(Date.Today)
        Dim p = InovarMais.Core.SQL.Parameter("p", CInt(InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc, NumContribuinte) VALUES ('Docente IGEFE', 'S', 902, '299999991'); SELECT LAST_INSERT_ID()").Rows(0)(0)))
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, Ano, AnoDescricao, DataInicio, DataFim, Escola, Antiguidade) VALUES (@p, 2020, '2020/2021', '2020-09-01', '2021-08-31', 'Escola', 365)", p)
        UserHelper.PortaIGEFE = True : UserHelper.PortalIGEFE_NIFPesquisa = "299999991"
        Dim inicial As New Inicial, tempo As Form = Nothing
        Try
            NoPrograma(inicial,
                Sub()
                    Dim grelha = CType(inicial.Controls.Find("DGTempoServico", True).Single(), DataGridView)
                    grelha.Focus()
                    VencimentosTests.DuploClique(grelha, grelha.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Tag IsNot Nothing))
                End Sub,
                Sub()
                    tempo = Application.OpenForms.OfType(Of JTempoServicoIgefe)().Single()
                    Dim foco = Control.FromHandle(CType(GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("GetFocus", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing), IntPtr))
                    Assert.True(Not tempo.Enabled AndAlso foco.FindForm() Is inicial)
                    Carrega(foco, Keys.Escape)
                End Sub,
                Sub() Assert.True(Not tempo.Visible AndAlso inicial.Enabled))
        Finally
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p", p)
        End Try
    End Sub

    <Fact>
    Public Sub JAbonoFalhasV_UmErroNoEventoEMostradoEOProgramaContinua()
        Entrar()
        Dim dias As JAbonoFalhasV = Nothing
        NoPrograma(New Form With {.Size = New Drawing.Size(800, 600)},
            Sub()
                dias = New JAbonoFalhasV()
                AddHandler dias.AlterouDados, Sub(total) Throw New InvalidOperationException("total de " & total & " dias recusado")
                dias.PopulateForm(22)
                dias.ShowDialog()
                InicioTests.Campo(Of Control)(dias, "txtDias").Text = "5"
                Carrega(InicioTests.Campo(Of Control)(dias, "CmdGravar"))
            End Sub,
            Sub()
                Dim erro = Application.OpenForms.OfType(Of MyOKMessageBox)().Single(Function(m) m.TituloMensagem = "Erro")
                Assert.True(erro.Visible)
                Assert.True(dias.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub JSelecionaMesesRecalculoIRSExames_AMensagemDaJanelaQueSeFechaFicaAteSerLida()
        Entrar()
        Dim janela As New Form With {.Size = New Drawing.Size(800, 600)}
        Dim meses As JSelecionaMesesRecalculoIRSExames = Nothing
        Dim aviso As MyOKMessageBox = Nothing
        NoPrograma(janela,
            Sub()
                meses = New JSelecionaMesesRecalculoIRSExames()
                meses.PopulateForm(New List(Of InovarServices.DALDTOsPESSOAL.DTOMesAdicionalDisponivel))
                meses.ShowDialog()
            End Sub,
            Sub() GetType(JSelecionaMesesRecalculoIRSExames).GetMethod("AbreJanelaResultado", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(meses, Nothing),
            Sub()
                Assert.True(meses.IsDisposed)
                aviso = Application.OpenForms.OfType(Of MyOKMessageBox)().Single(Function(m) m.ConteudoMensagem.StartsWith("Não foram encontradas diferenças"))
                Assert.True(aviso.Visible)
                Assert.Same(janela, aviso.Owner)
                Assert.False(janela.Enabled)
                aviso.Close()
            End Sub,
            Sub() Assert.True(janela.Enabled))
    End Sub

    ''' <summary>Diversos » Escola, a click on a combo of the school's record with nothing to choose ("Tipo Contrato") leaves
    ''' the program taking clicks (the next puts the focus in another box), and the management body's "Tipo" offers the shipped kinds: the
    ''' one picked is saved.</summary>
    <Fact>
    Public Sub DadosEscola_CliqueNumaComboVaziaNaoPrendeOPrograma()
        Entrar()
        InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "DELETE FROM Escola WHERE PK_Escola = 946; INSERT INTO Escola (PK_Escola, NomeEscola, NomeEscolaImpressao, Nc) VALUES (946, 'Escola 946', 'Escola 946', '501442600')")
        UserHelper.IDDaEscola = 946
        Dim ecra As New DadosEscola With {.Dock = DockStyle.Fill}
        Dim janela As New Form With {.Size = New Drawing.Size(1000, 700)}
        janela.Controls.Add(ecra)
        Dim caixa = Function(nome As String) ecra.Controls.Find(nome, True).Single()
        Try
            NoPrograma(janela,
                Sub()
                    ecra.PopulateForm()
                    Carrega(caixa("cmbTipoContratoSREF"))
                End Sub,
                Sub() Carrega(caixa("txtNomeOrgaoGestao")),
                Sub()
                    Assert.True(caixa("txtNomeOrgaoGestao").Focused)
                    Dim tipo = CType(caixa("cmbTipoOrgaoGestao"), ComboBox)
                    tipo.SelectedIndex = tipo.FindStringExact("Diretor(a)")
                    CType(caixa("btnGuardar"), Button).PerformClick()
                    Assert.Equal("Diretor(a)", InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT o.Nome_Orgao FROM Escola e JOIN Orgao o ON o.Pk_Orgao = e.Codigo_Orgao WHERE e.PK_Escola = 946").Rows(0)(0))
                End Sub)
        Finally
            UserHelper.IDDaEscola = 1
            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Pessoal, "DELETE FROM Escola WHERE PK_Escola = 946")
        End Try
    End Sub

    ''' <summary>The staff record's Documentos tab follows the record chosen in the staff list. A NIF handed on selects
    ''' "Documentos Pessoais" in the unbound list of categories (a value the stand-in passed to Mono, which ignores it on unbound lists)
    ''' and lists that person's documents; already selected, switching back lists the other person's again (it kept the first NIF's).
    ''' A search typed in the tab finds, of the personal documents, only that person's (it listed everyone's).</summary>
    <Fact>
    Public Sub MenuPessoal_DocumentosPessoaisSeguemAFichaEscolhida()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nifs = {"2" & Math.Abs(Guid.NewGuid().GetHashCode()).ToString("D8").Substring(0, 8), "2" & Math.Abs(Guid.NewGuid().GetHashCode()).ToString("D8").Substring(0, 8)}
        Dim ids = nifs.Select(Function(n) PessoalTelasTests.NovaFicha("Teste Docs " & marca & " " & n, "S", n)).ToArray()
        Dim repo As New DocumentosPrivadosRepository
        Dim docs = nifs.Select(Function(n) repo.Save(New DocumentoPrivado With {.Titulo = "Contrato " & n, .Emissor = "Escola", .DataSubmissao = Today.AddDays(-1), .Url = "", .NifDestinatario = CInt(n)})).ToList()
        Try
            Dim menu = PessoalTelasTests.AbreMenuPessoal()
            PessoalTelasTests.Procura(menu, nifs(0))
            Dim separador = PessoalTelasTests.Separador(menu, "Documentos")
            Dim categorias = PessoalTelasTests.Controlo(Of ComboBox)(separador, "cmbCategorias")
            Dim lista = PessoalTelasTests.Controlo(Of ListaDocumentos)(separador, "Documentos")
            categorias.SelectedIndex = categorias.FindStringExact("Circulares")
            For Each n In {nifs(1), nifs(0)}
                PessoalTelasTests.Procura(menu, n)
                Assert.Equal("Documentos Pessoais", categorias.Text)
                Assert.Equal("Documentos do funcionário " & n, PessoalTelasTests.Controlo(Of Control)(lista, "GroupBox1").Text)
                Assert.Equal({"Contrato " & n}, PessoalTelasTests.Controlo(Of Control)(lista, "FlowPanelDocumentos").Controls.Cast(Of Control)().Select(Function(d) d.Controls(0).Text.Split(ChrW(13))(0)))
            Next
            PessoalTelasTests.Controlo(Of Control)(separador, "txtSearch").Text = "Contrato 2"
            Assert.Equal({"Contrato " & nifs(0)}, PessoalTelasTests.Controlo(Of Control)(lista, "FlowPanelDocumentos").Controls.Cast(Of Control)().Select(Function(d) d.Controls(0).Text.Split(ChrW(13))(0)))
            menu.FindForm().Close()
        Finally
            docs.ForEach(Sub(d) repo.Delete(d))
            PessoalTelasTests.Apaga(ids)
        End Try
    End Sub

End Class

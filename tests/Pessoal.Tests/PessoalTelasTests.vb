Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The staff record's screens under Xvfb, as TabsPessoal joins them, against the MariaDB of db/.</summary>
Public Class PessoalTelasTests

    Friend Shared Function Controlo(Of T)(Ecra As System.Windows.Forms.Control, Nome As String) As T
        Return DirectCast(CObj(Ecra.Controls.Find(Nome, True).Single()), T)
    End Function

    ''' <summary>The identification tab of a record (0: a new one) in a window, as TabsPessoal fills it.</summary>
    Private Shared Function AbreIdentificacao(IDFuncionario As Integer) As TabDadosPessoais
        Dim ecra As New TabDadosPessoais
        Dim janela As New Form
        janela.Controls.Add(ecra)
        janela.Show()
        ecra.Identificacao = New PessoalService().LeDadosFuncionarioIdentificacao(IDFuncionario, 2026).DTO_DadosFuncIdentificacao
        ecra.PopulateForm(IDFuncionario)
        Return ecra
    End Function

    ''' <summary>
    ''' A new record's identification (TabDadosPessoais, as btnGravar saves it): an empty name is refused with the code's
    ''' message; filled in, the record gets the next process number, is saved, and reopened shows what was typed.
    ''' </summary>
    <Fact>
    Public Sub TabDadosPessoais_NovoRecusaNomeVazioGravaERecarrega()
        System.Web.HttpContext.Current = Programa.CriaContexto()
        System.Web.HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        Dim servico As New PessoalService
        Dim nome = "Teste Ecra " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = 0
        Try
            Dim ecra = AbreIdentificacao(0)
            Controlo(Of ComboBox)(ecra, "CmbSexo").SelectedValue = 1
            Controlo(Of ComboBox)(ecra, "cmbDocente").SelectedValue = 1
            Controlo(Of ComboBox)(ecra, "CmbTipoIdentificacao").SelectedValue = 1
            Controlo(Of TextBox)(ecra, "TxtNumeroIdentificacao").Text = "7" & Guid.NewGuid().GetHashCode().ToString("D8").Substring(1, 7)
            Controlo(Of System.Windows.Forms.Control)(ecra, "TxtDataNascimento").Text = "03-04-1980"

            Assert.Null(ecra.SaveDadosPessoais(""))
            Dim aviso = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Last()
            Assert.Contains("Nome inválido.", aviso.ConteudoMensagem)
            aviso.Close()

            Controlo(Of TextBox)(ecra, "txtNome").Text = nome
            Dim ident = ecra.SaveDadosPessoais("")
            Assert.NotNull(ident)
            Assert.Equal(servico.DaUltimoNumeroProcesso() + 1, ident.NumProc)
            id = servico.GravaPessoal(ident, Nothing, Nothing, New DTODadosFuncSitProfissional, Nothing, New DTODadosFuncActivProfissional, Nothing,
                                      New DTODadosFuncFiscaisBancarios, Nothing, New DTODadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing,
                                      New DTOPessoalSubsidioFamiliar, New DTOPessoalMaterialEscola, "teste", Nothing, New DTOPessoalTempoServRecuperacao, Nothing)

            Dim reaberto = AbreIdentificacao(id)
            Assert.Equal(nome, Controlo(Of TextBox)(reaberto, "txtNome").Text)
            Assert.Equal("03-04-1980", Controlo(Of System.Windows.Forms.Control)(reaberto, "TxtDataNascimento").Text)
            Assert.Equal(1, CInt(Controlo(Of ComboBox)(reaberto, "cmbDocente").SelectedValue))
            Assert.Equal(CStr(ident.NumProc), Controlo(Of TextBox)(reaberto, "txtProcesso").Text)
        Finally
            For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList()
                m.Close()
            Next
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        End Try
    End Sub

    ''' <summary>
    ''' The professional tab's timetable (DadosHorario): the record's hours are shown with their totals, a change typed in
    ''' is returned by SaveDadosHorario, saved with the record and read back.
    ''' </summary>
    <Fact>
    Public Sub DadosHorario_HorasMostradasAlteradasGravadas()
        Dim servico As New PessoalService
        Dim ident As New DTODadosFuncIdentificacao With {.Nome = "Teste Horario " & Guid.NewGuid().ToString("N").Substring(0, 8), .Docente = "S",
                                                          .NumProc = servico.DaUltimoNumeroProcesso() + 1}
        Dim ativ As New DTODadosFuncActivProfissional With {.Horas1Ciclo = 20, .ApoioPre = 2, ._ObservacaoDoHorario = "Horário A"}
        Dim id = servico.GravaPessoal(ident, Nothing, Nothing, New DTODadosFuncSitProfissional, Nothing, ativ, Nothing, New DTODadosFuncFiscaisBancarios,
                                      Nothing, New DTODadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing, New DTOPessoalSubsidioFamiliar,
                                      New DTOPessoalMaterialEscola, "teste", Nothing, New DTOPessoalTempoServRecuperacao, Nothing)
        Try
            Dim ecra As New DadosHorario
            ecra.PopulateForm(servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncActivProfissional, True)
            Assert.Equal("20", Controlo(Of TextBox)(ecra, "TxtHorasLectivas1Ciclo").Text)
            Assert.Equal("20", Controlo(Of TextBox)(ecra, "TxtHorasLectivasTotal").Text)
            Assert.Equal("Horário A", Controlo(Of TextBox)(ecra, "txtObservacoes").Text)

            Controlo(Of TextBox)(ecra, "TxtHorasLectivas2Ciclo").Text = "4"
            Dim novo = ecra.SaveDadosHorario()
            Assert.Equal(4.0, novo.Horas2Ciclo)
            Assert.Equal(20.0, novo.Horas1Ciclo)

            Dim ficha = servico.LeDadosFuncionarioIdentificacao(id, 2026)
            servico.GravaPessoal(ficha.DTO_DadosFuncIdentificacao, Nothing, Nothing, ficha.DTO_DadosFuncSitProfissional, Nothing, novo, Nothing,
                                 ficha.DTO_DadosFuncFiscaisBancarios, Nothing, ficha.DTO_DadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing,
                                 ficha.DTO_DadosFuncSubFamiliar, ficha._DtoMaterialEscola, "teste", Nothing, ficha._DTOPessoalTempoServRecuperacao, Nothing)
            Dim lido = servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncActivProfissional
            Assert.Equal(4.0, lido.Horas2Ciclo)
            Assert.Equal(2.0, lido.ApoioPre)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        End Try
    End Sub

    ''' <summary>
    ''' An accumulated service record between dates, made in a teacher's Registo Biográfico with "Registo entre datas"
    ''' (EscolherEntreDatas, JTempoAcumulado): the days start as the whole period; changed and saved, the record holds it as an
    ''' accumulated one (year -1, "Acumulado") with the record's bond and its name, which the list shows.
    ''' </summary>
    <Fact>
    Public Sub JTempoAcumulado_GravaRegistoEntreDatas()
        Dim id = NovaFicha("Teste Acumulado " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Vinculo = 3 WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Try
            Dim menu = AbreFicha(id)
            Dim tempo = Separador(menu, "Registo Biográfico").Controls.OfType(Of TabTempoServico)().Single()
            InicioTests.Campo(Of MenuItem)(tempo, "mnItemEntreDatas").PerformClick()
            Dim datas = Dialogo(Of EscolherEntreDatas)()
            Controlo(Of DateTimePicker)(datas, "dtpDataInicio").Value = New Date(2000, 9, 1)
            Controlo(Of DateTimePicker)(datas, "dtpDataFim").Value = New Date(2001, 8, 31)
            Controlo(Of Button)(datas, "BtImprimir").PerformClick()
            Dim ecra = Dialogo(Of JTempoAcumulado)()
            Assert.Equal("365", Controlo(Of TextBox)(ecra, "txtAntiguidade").Text)
            Assert.Equal("365", Controlo(Of TextBox)(ecra, "txtProgressao").Text)
            Controlo(Of TextBox)(ecra, "txtEscola").Text = "Escola Antiga"
            Controlo(Of TextBox)(ecra, "txtProgressao").Text = "300"
            Controlo(Of Button)(ecra, "btGravar").PerformClick()

            Dim lido = Assert.Single(New PessoalService().DaListaPessoalTempoServico(id, True))
            Assert.Equal("-1|Acumulado|3|CTR|Contratado", lido.Ano & "|" & lido.AnoDescricao & "|" & lido.FK_Vinculo & "|" & lido.Abreviatura_Vinculo & "|" & lido.Vinculo)
            Assert.Equal("Escola Antiga|01-09-2000|365|300", lido.Escola & "|" & lido.DataInicio & "|" & lido.Antiguidade & "|" & lido.Progressao)
            Dim lista = Controlo(Of DataGridView)(tempo, "DGTempoServico")
            Assert.Equal("Acumulado", Assert.Single(lista.Rows.Cast(Of DataGridViewRow)()).Cells(0).Value)
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lista, {New System.Windows.Forms.DataGridViewCellEventArgs(0, 0)})
            Assert.Equal("CTR", Controlo(Of DataGridView)(tempo, "DGVinculos").Rows(0).Cells(1).Value)
            menu.FindForm().Close()
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' Signs in the administrator (frmLogin), fills the header (Cabecalho, which gives the session its years) and opens the
    ''' Pessoal menu (MenuPessoal) in the window with the header's years, as Inicial does.
    ''' </summary>
    Private Shared Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Friend Shared Function AbreMenuPessoal() As MenuPessoal
        ' The program's Sub Main gives its thread the school's culture (pt-PT dates); Apaga puts the test runner's back.
        Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("pt-PT")
        System.Web.HttpContext.Current = Programa.CriaContexto()
        ' Messages left open by earlier tests are closed, so that a test's check of the messages it raised sees only its own.
        For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        Dim janela As New Form With {.Size = New System.Drawing.Size(1300, 900)}
        Dim cabecalho As New Cabecalho
        janela.Controls.Add(cabecalho)
        cabecalho.IdentificaPessoal.PopulateForm()
        Dim menu As New MenuPessoal With {.Dock = DockStyle.Fill, .Anolectivo = cabecalho.Anolectivo, .AnoCivil = cabecalho.AnoCivil}
        janela.Controls.Add(menu)
        janela.Show()
        menu.PopulateForm()
        Return menu
    End Function

    ''' <summary>A record saved as btnGravar saves it (sex, category, ID document, birth date, NIF), returning its key.</summary>
    Friend Shared Function NovaFicha(Nome As String, Docente As String, NIF As String) As Integer
        Dim servico As New PessoalService
        Dim f As New DTOLeFuncionario
        f.DTO_DadosFuncIdentificacao = New DTODadosFuncIdentificacao(0, servico.DaUltimoNumeroProcesso() + 1, "", "", Nome, "F", Docente, "03-04-1980",
                                       1, 6, "8" & Guid.NewGuid().GetHashCode().ToString("D8").Substring(1, 7), "01-02-2020", "", True, 0, 0, 0, 0, 0, "Rua A", 0, "",
                                       "912345678", "", 0, 0, "", False, "", "", "", "", "", False, False, 0, "", "")
        f.DTO_DadosFuncFiscaisBancarios.NumContribuinte = NIF
        f.DTO_DadosFuncFiscaisBancarios._GrauIncapacidade = 0
        f.DTO_DadosFuncCessacaoFuncoes = New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", "", "", 0, "", True, "")
        Return servico.GravaPessoal(f.DTO_DadosFuncIdentificacao, Nothing, Nothing, f.DTO_DadosFuncSitProfissional, Nothing, f.DTO_DadosFuncActivProfissional,
                                    Nothing, f.DTO_DadosFuncFiscaisBancarios, Nothing, f.DTO_DadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing,
                                    f.DTO_DadosFuncSubFamiliar, f._DtoMaterialEscola, "teste", Nothing, f._DTOPessoalTempoServRecuperacao, Nothing)
    End Function

    ''' <summary>A valid Portuguese NIF (check digit by the mod-11 rule) starting with 2.</summary>
    Private Shared Function NIFValido() As String
        Dim corpo = "2" & Math.Abs(Guid.NewGuid().GetHashCode()).ToString("D8").Substring(0, 7)
        Dim soma = Enumerable.Range(0, 8).Sum(Function(i) CInt(CStr(corpo(i))) * (9 - i))
        Dim resto = soma Mod 11
        Return corpo & If(resto < 2, 0, 11 - resto)
    End Function

    ''' <summary>The staff menu opened after sign-in with the record of this key found through its search box (by process number).</summary>
    Friend Shared Function AbreFicha(Id As Integer) As MenuPessoal
        Dim menu = AbreMenuPessoal()
        ProcuraFicha(menu, Id)
        Return menu
    End Function

    ''' <summary>Opens in MenuPessoal the record of this key, found through its search box (by process number).</summary>
    Friend Shared Sub ProcuraFicha(Menu As MenuPessoal, Id As Integer)
        Procura(Menu, CStr(New PessoalService().LeDadosFuncionarioIdentificacao(Id, 2026).DTO_DadosFuncIdentificacao.NumProc))
    End Sub

    ''' <summary>Types in MenuPessoal's search box and clicks its "?" button.</summary>
    Friend Shared Sub Procura(Menu As MenuPessoal, Texto As String)
        Menu.Controls.OfType(Of SplitContainer)().Single().Panel1.Controls.OfType(Of TextBox)().Single().Text = Texto
        Menu_Botao(Menu, "?").PerformClick()
    End Sub

    Friend Shared Function Menu_Botao(Menu As MenuPessoal, Texto As String) As Button
        Return Menu.Controls.OfType(Of SplitContainer)().Single().Panel1.Controls.OfType(Of Button)().Single(Function(b) b.Text = Texto)
    End Function

    Friend Shared Function Ficha(Menu As MenuPessoal) As TabsPessoal
        Return Menu.Controls.OfType(Of SplitContainer)().Single().Panel2.Controls.OfType(Of TabsPessoal)().Single()
    End Function

    ''' <summary>Brings the record's tab with this title to the front and returns it.</summary>
    Friend Shared Function Separador(Menu As MenuPessoal, Titulo As String) As TabPage
        Dim tabs = Ficha(Menu).Controls.OfType(Of TabControl)().Single()
        tabs.SelectedTab = tabs.TabPages.Cast(Of TabPage)().Single(Function(t) t.Text = Titulo)
        Return tabs.SelectedTab
    End Function

    Friend Shared Sub Gravar(Menu As MenuPessoal)
        Ficha(Menu).Controls.OfType(Of Button)().Single(Function(b) b.Text = "Gravar").PerformClick()
    End Sub

    ''' <summary>A new non-teaching record's identification, as Novo's Identificação tab takes it: name, sex, identity document and birth date.</summary>
    Friend Shared Sub PreencheIdentificacao(Menu As MenuPessoal, Nome As String)
        Dim identificacao = Separador(Menu, "Identificação")
        Controlo(Of TextBox)(identificacao, "txtNome").Text = Nome
        Controlo(Of ComboBox)(identificacao, "CmbSexo").SelectedValue = 1
        Controlo(Of ComboBox)(identificacao, "cmbDocente").SelectedValue = 2
        Controlo(Of ComboBox)(identificacao, "CmbTipoIdentificacao").SelectedValue = 1
        Controlo(Of TextBox)(identificacao, "TxtNumeroIdentificacao").Text = "6" & Guid.NewGuid().GetHashCode().ToString("D8").Substring(1, 7)
        Controlo(Of System.Windows.Forms.Control)(identificacao, "TxtDataNascimento").Text = "03-04-1980"
    End Sub

    ''' <summary>The professional situation btnGravar requires (SaveDadosIRS): the first category and a situation in this school.</summary>
    Friend Shared Sub PreencheSituacao(Menu As MenuPessoal)
        Dim profissional = Separador(Menu, "Profissional")
        Dim categoria = Controlo(Of ComboBox)(profissional, "CmbCategoriaProfissional")
        For i = 0 To categoria.Items.Count - 1
            categoria.SelectedIndex = i
            If CInt(categoria.SelectedValue) > 0 Then Exit For
        Next
        ' A situation other than 3 (working in another school) asks for no school.
        Dim situacao = Controlo(Of ComboBox)(profissional, "CmbSituacao")
        For i = 0 To situacao.Items.Count - 1
            situacao.SelectedIndex = i
            If CInt(situacao.SelectedValue) <> 3 Then Exit For
        Next
    End Sub

    Private Shared Function Habilitacoes(Profissional As TabPage) As DadosHabilitacoesProfissionalizacao
        Return Controlo(Of DadosHabilitacoesProfissionalizacao)(Profissional, "DadosHabilitacoesProfissionalizacao2")
    End Function

    Private Shared Function Dialogo(Of T As System.Windows.Forms.Form)() As T
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
    End Function

    Friend Shared Sub Apaga(ParamArray ids As Integer())
        For Each id In ids
            For Each tabela In {"PessoalDescendentes", "PessoalCargos", "RegBioAccaoFormacao", "PessoalHabilitacoes", "PessoalAvaliacaoDesempenho"}
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM " & tabela & " WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Next
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Next
        For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList()
            m.Close()
        Next
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ''' <summary>
    ''' The staff search of MenuPessoal: a NIF opens its record, words of the name with one hit open it, with several hits
    ''' JResultadosDaPesquisa lists them and the one chosen loads the record and tells the header (PessoalSeleccionadoChanged).
    ''' </summary>
    <Fact>
    Public Sub MenuPessoal_ProcuraPorNIFPalavrasEVariosResultados()
        Dim marca = "Pq" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nif = NIFValido()
        Dim ana = NovaFicha("Ana " & marca & " Silva", "S", "")
        Dim rui = NovaFicha("Rui " & marca & " Costa", "N", nif)
        Try
            Dim menu = AbreMenuPessoal()
            Dim escolhido = 0
            AddHandler menu.PessoalSeleccionadoChanged, Sub(id) escolhido = id

            Procura(menu, nif)
            Assert.Equal(rui, escolhido)
            Assert.Equal("Rui " & marca & " Costa", Controlo(Of TextBox)(Separador(menu, "Identificação"), "txtNome").Text)

            Procura(menu, marca.ToLower() & " sil")
            Assert.Equal(ana, escolhido)
            Assert.Equal("Ana " & marca & " Silva", Controlo(Of TextBox)(Separador(menu, "Identificação"), "txtNome").Text)

            Procura(menu, marca)
            Dim resultados = Dialogo(Of JResultadosDaPesquisa)()
            Dim grelha = resultados.Controls.OfType(Of DataGridView)().Single()
            Assert.Equal(2, grelha.Rows.Count)
            grelha.CurrentCell = grelha.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value).EndsWith("Costa")).Cells(1)
            resultados.Controls.OfType(Of Button)().Single().PerformClick()
            Assert.Equal(rui, escolhido)
            Assert.Equal("Rui " & marca & " Costa", Controlo(Of TextBox)(Separador(menu, "Identificação"), "txtNome").Text)
        Finally
            Apaga(ana, rui)
        End Try
    End Sub

    ''' <summary>
    ''' The curriculum tab of a record opened from the menu: a post (JCargo) and a training action (JAccaoFormacao) added and saved
    ''' with btnGravar, and an evaluation (JAvalDesempenho, for a user with that right) saved at once, all read back on reopening.
    ''' </summary>
    <Fact>
    Public Sub TabCurriculo_CargoFormacaoEAvaliacaoGravados()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = NovaFicha("Teste Curriculo " & marca, "N", NIFValido())
        Try
            Dim menu = AbreMenuPessoal()
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PermissoesExtraUtilizador (Fk_Pessoal, Fk_Utilizador, AcessoAvaliacaoDesempenho) VALUES (-7, @u, 1)",
                  SQL.Parameter("u", UserHelper.TipoIDUtilizadorProgramaPKUtilizador))
            ProcuraFicha(menu, id)
            Dim curriculo = Separador(menu, "Currículo")

            Controlo(Of Button)(curriculo, "CmdAdicionarCargo").PerformClick()
            Dim cargo = Dialogo(Of JCargo)()
            Controlo(Of ComboBox)(cargo, "CmbAnoLectivo").SelectedValue = 2023
            Dim combo = Controlo(Of ComboBox)(cargo, "CmbCargo")
            combo.SelectedIndex = 0
            Dim fkCargo = CInt(combo.SelectedValue)
            Controlo(Of TextBox)(cargo, "TxtHoras").Text = "2"
            Controlo(Of TextBox)(cargo, "TxtReducaoCL").Text = "1"
            Controlo(Of Button)(cargo, "CmdGravar").PerformClick()

            Controlo(Of Button)(curriculo, "CmdAdicionarAccaoFormacao").PerformClick()
            Dim accao = Dialogo(Of JAccaoFormacao)()
            Controlo(Of ComboBox)(accao, "CmbAnoLectivo").SelectedIndex = 1
            Controlo(Of TextBox)(accao, "txtFormacao").Text = "Formação " & marca
            Controlo(Of TextBox)(accao, "txtInstituicao").Text = "Centro de Formação"
            Controlo(Of System.Windows.Forms.Control)(accao, "msktxtDataInicio").Text = "02-03-2024"
            Controlo(Of System.Windows.Forms.Control)(accao, "msktxtDataTermo").Text = "30-03-2024"
            Controlo(Of TextBox)(accao, "TxtHoras").Text = "25"
            Controlo(Of TextBox)(accao, "txtHorasPorUtilizar").Text = "25"
            Controlo(Of TextBox)(accao, "TxtCreditos").Text = "1"
            Controlo(Of Button)(accao, "CmdGravar").PerformClick()

            Controlo(Of Button)(curriculo, "CmdAdicionarAvaliacao").PerformClick()
            Dim aval = Dialogo(Of JAvalDesempenho)()
            aval.Controls.OfType(Of ComboBox)().ElementAt(1).SelectedIndex = 0
            aval.Controls.OfType(Of DateTimePicker)().Single().Value = New Date(2024, 7, 15)
            aval.Controls.OfType(Of Button)().Single().PerformClick()

            PreencheSituacao(menu)
            Gravar(menu)

            Dim c = Assert.Single(New PessoalService().DaListaPessoalCargos(id))
            Assert.Equal(fkCargo, c.FK_Cargo)
            Assert.Equal("2023", c.Ano_Lectivo)
            Assert.Equal("01-09-2023", c.Data_Inicio)
            Assert.Equal(2.0, c.Num_Horas)
            Dim a = Assert.Single(New PessoalService().DaListaPessoalAccaoFormacao(id))
            Assert.Equal("Formação " & marca, a.Formacao)
            Assert.Equal(25.0, a.Horas)
            Dim av = Assert.Single(New PessoalServiceNew().GetPessoalAvaliacaoDesempenho(id))
            Assert.Equal(New Date(2024, 7, 15), av._DataAvaliacao)
            ' Saved, the record is read again: the grids hold what was added.
            Assert.Equal(1, Controlo(Of DataGridView)(curriculo, "DGCargos").Rows.Count)
            Assert.Equal(1, Controlo(Of DataGridView)(curriculo, "DGAccoesFormacao").Rows.Count)
            Assert.Equal(1, Controlo(Of DataGridView)(curriculo, "DGAvaliacao").Rows.Count)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PermissoesExtraUtilizador WHERE Fk_Pessoal = -7")
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A training action opened as TabCurriculo opens it, with the teacher's IGEFE step 3, whose steps hold an empty one (first, as
    ''' the service reads them in step order): it loads; the empty step locks nothing, a step 2 beside it locks the fields.
    ''' </summary>
    <Fact>
    Public Sub JAccaoFormacao_EscalaoVazioAbreEBloqueiaSoPeloNumerico()
        System.Web.HttpContext.Current = Programa.CriaContexto()
        Dim abre = Function(escaloes As String()) As JAccaoFormacao
                       Dim j As New JAccaoFormacao With {.Docente = True, .Accao = New DTOPessoalAccaoFormacao(7, "2024/25", "Formação", 25, "", 1,
                           New List(Of DTODocumentoPessoalAccaoFormacao), "Centro", "", "", "", False, False, 15, False,
                           escaloes.Select(Function(e) New DTOPessoalAcaoFormHorasEscalao(1, e, 5)).ToList())}
                       j.PopulateForm(3)
                       Return j
                   End Function
        Assert.True(Controlo(Of TextBox)(abre({""}), "txtFormacao").Enabled)
        Assert.False(Controlo(Of TextBox)(abre({"", "2"}), "txtFormacao").Enabled)
    End Sub

    ''' <summary>The professional tab: an academic qualification added through JHabilitacaoAcademica is saved by btnGravar and shown on reopening.</summary>
    <Fact>
    Public Sub TabDadosProfissionais_HabilitacaoAcademicaGravada()
        Dim id = NovaFicha("Teste Habilitacao " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Try
            Dim menu = AbreFicha(id)
            Dim profissional = Separador(menu, "Profissional")
            Habilitacoes(profissional).Controls.OfType(Of Button)().First().PerformClick()
            Dim j = Dialogo(Of JHabilitacaoAcademica)()
            Controlo(Of ComboBox)(j, "CmbHabilitacao").SelectedIndex = 0
            Controlo(Of ComboBox)(j, "CmbTipoEnsino").SelectedIndex = 0
            Controlo(Of ComboBox)(j, "CmbInstituicao").SelectedIndex = 0
            Controlo(Of TextBox)(j, "txtInstituicaoOutra").Text = "Universidade Teste"
            Controlo(Of ComboBox)(j, "CmbCurso").SelectedValue = 9999
            Controlo(Of TextBox)(j, "txtCursoOutro").Text = "Matemática"
            Controlo(Of TextBox)(j, "TxtClassificacao").Text = "15"
            Controlo(Of System.Windows.Forms.Control)(j, "txtDataConclusao").Text = "15-07-2005"
            Controlo(Of Button)(j, "CmdGravar").PerformClick()
            Assert.Equal(1, Habilitacoes(profissional).Controls.OfType(Of DataGridView)().First().Rows.Count)

            PreencheSituacao(menu)
            Gravar(menu)

            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Dim h = Assert.Single(New PessoalService().DaListaHabilitacoesPessoal(id))
            Assert.Equal("Matemática", h.Curso)
            Assert.Equal("15-07-2005", h.DataConclusao)
            Assert.Equal("Matemática", Habilitacoes(profissional).Controls.OfType(Of DataGridView)().First().Rows(0).Cells(1).Value)
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The fiscal tab of a new record (MenuPessoal → Novo): a bad NIF is refused with the code's message and nothing is saved;
    ''' with a good one, the record and the dependant added through JDescendente are saved and read back.
    ''' </summary>
    <Fact>
    Public Sub TabFiscal_NovoRecusaNIFInvalidoEGravaDescendente()
        Dim nome = "Teste Fiscal " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = 0
        Try
            Dim menu = AbreMenuPessoal()
            AddHandler menu.PessoalSeleccionadoChanged, Sub(i) id = i
            Menu_Botao(menu, "Novo").PerformClick()
            PreencheIdentificacao(menu, nome)
            Dim fiscal = Separador(menu, "Fiscal")
            Controlo(Of TextBox)(fiscal, "TxtNIF").Text = "123456780"

            Gravar(menu)
            Dim aviso = Dialogo(Of MyOKMessageBox)()
            Assert.Contains("NIF inválido.", aviso.ConteudoMensagem)
            aviso.Close()
            Assert.Equal(0, id)
            Assert.Equal(0, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Pessoal WHERE Nome = @n", SQL.Parameter("n", nome)).Rows(0)(0)))

            Controlo(Of Button)(fiscal, "CmdAdicionarDescendente").PerformClick()
            Dim filho = Dialogo(Of JDescendente)()
            Controlo(Of TextBox)(filho, "TxtNomeDescendente").Text = "Filho " & nome
            Controlo(Of ComboBox)(filho, "CmbSexoDescendente").SelectedValue = 1
            Controlo(Of System.Windows.Forms.Control)(filho, "txtDataNascDesc").Text = "05-06-2015"
            Controlo(Of CheckBox)(filho, "chkAbonoFamilia").Checked = True
            Controlo(Of Button)(filho, "CmdGravar").PerformClick()
            Dim nif = NIFValido()
            Controlo(Of TextBox)(fiscal, "TxtNIF").Text = nif
            PreencheSituacao(menu)
            Gravar(menu)

            Assert.NotEqual(0, id)
            Dim lido = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026)
            Assert.Equal(nome, lido.DTO_DadosFuncIdentificacao.Nome)
            Assert.Equal(nif, lido.DTO_DadosFuncFiscaisBancarios.NumContribuinte)
            Dim d = Assert.Single(New PessoalService().DaListaPessoalDescendentes(id))
            Assert.Equal("Filho " & nome, d.Nome_Descendente)
            Assert.Equal("M", d.Sexo_Descendente)
            Assert.True(d.Abono_Familia)
            Assert.Equal(1, Controlo(Of DataGridView)(fiscal, "DGDescendentes").Rows.Count)
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The header's photo (IdentificaPessoal) follows the record chosen in the menu, as Inicial joins them; the photo the user
    ''' uploads for it (OpenFileDialog1's chosen file) is stored no wider than 200 pixels and shown from the database.
    ''' </summary>
    <Fact>
    Public Sub IdentificaPessoal_FotoDoFuncionarioEscolhido()
        Dim nome = "Teste Foto " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = NovaFicha(nome, "N", NIFValido())
        Dim processo = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc
        Dim ficheiro = IO.Path.Combine(IO.Path.GetTempPath(), "foto_" & id & ".jpg")
        Using b As New System.Drawing.Bitmap(400, 500)
            b.Save(ficheiro, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Try
            Dim menu = AbreMenuPessoal()
            Dim cabecalho = menu.Parent.Controls.OfType(Of Cabecalho)().Single()
            AddHandler menu.PessoalSeleccionadoChanged, AddressOf cabecalho.IdentificaPessoal.PopulateFuncionario
            Procura(menu, CStr(processo))
            Assert.EndsWith(processo & " - " & nome, Controlo(Of Label)(cabecalho.IdentificaPessoal, "lblNome").Text)

            ' The user picks the file in the upload dialog (its choice, as the dialog keeps it) and the dialog says so.
            Dim t = GetType(IdentificaPessoal)
            Dim dialogo = CType(t.GetProperty("OpenFileDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cabecalho.IdentificaPessoal), OpenFileDialog)
            dialogo.Files.GetType().GetMethod("Add", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialogo.Files, {New Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle(ficheiro)})
            dialogo.FileName = ficheiro
            t.GetMethod("OpenFileDialog1_FileOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cabecalho.IdentificaPessoal, {dialogo, New System.ComponentModel.CancelEventArgs})

            Dim guardada = CType(SQL.Q(SQL.BdItem.Imagens, "SELECT Foto FROM ImagemPessoal WHERE FK_Pessoal = @id", SQL.Parameter("id", id)).Rows(0)(0), Byte())
            Using m As New IO.MemoryStream(guardada), imagem = System.Drawing.Image.FromStream(m)
                Assert.Equal(200, imagem.Width)
            End Using
            Assert.Equal(200, Controlo(Of PictureBox)(cabecalho.IdentificaPessoal, "ctrlFoto").BackgroundImage.Width)
        Finally
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM ImagemPessoal WHERE FK_Pessoal = @id", SQL.Parameter("id", id))
            IO.File.Delete(ficheiro)
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A new record (MenuPessoal → Novo): its Docente field can be chosen, and choosing Docente gives the professional tab the
    ''' teachers' categories (a non-teaching choice, the others'); the new teacher is saved with a pay position dated on that tab,
    ''' its pay the year's table's (TabelaIndices) as shown there.
    ''' </summary>
    <Fact>
    Public Sub Novo_DocenteEscolhidoDaOProfissionalDesseTipo()
        Dim id = 0
        Try
            Dim menu = AbreMenuPessoal()
            AddHandler menu.PessoalSeleccionadoChanged, Sub(i) id = i
            Menu_Botao(menu, "Novo").PerformClick()
            Dim identificacao = Separador(menu, "Identificação")
            Dim docente = Controlo(Of ComboBox)(identificacao, "cmbDocente")
            Assert.True(docente.Enabled)
            Dim categorias = Function() Controlo(Of ComboBox)(Separador(menu, "Profissional"), "CmbCategoriaProfissional").Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Descricao"))).ToList()
            docente.SelectedValue = 2
            Assert.Contains("Assistente Técnico", categorias())
            docente.SelectedValue = 1
            Assert.Contains("Professor Contratado", categorias())
            Assert.DoesNotContain("Assistente Técnico", categorias())

            ' The new teacher gets a dated pay position of the teaching career (a permanent post, Professor do Quadro) and is saved.
            Controlo(Of TextBox)(identificacao, "txtNome").Text = "Teste Professora " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Controlo(Of ComboBox)(identificacao, "CmbSexo").SelectedValue = 2
            Controlo(Of ComboBox)(identificacao, "CmbTipoIdentificacao").SelectedValue = 1
            Controlo(Of TextBox)(identificacao, "TxtNumeroIdentificacao").Text = "5" & Guid.NewGuid().GetHashCode().ToString("D8").Substring(1, 7)
            Controlo(Of System.Windows.Forms.Control)(identificacao, "TxtDataNascimento").Text = "03-04-1980"
            Controlo(Of TextBox)(Separador(menu, "Fiscal"), "TxtNIF").Text = NIFValido()
            PreencheSituacao(menu)
            Dim profissional = Separador(menu, "Profissional")
            Controlo(Of ComboBox)(profissional, "cmbVinculo").SelectedValue = 1
            Controlo(Of ComboBox)(profissional, "CmbCategoriaProfissional").SelectedValue = 1
            Dim posicoes = Controlo(Of DataGridView)(profissional, "DGTabelaRemuneratoria")
            posicoes.CurrentCell = posicoes.Rows(0).Cells(5)
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(posicoes, {New System.Windows.Forms.DataGridViewCellEventArgs(5, 0)})
            Dim data = Dialogo(Of JInsereData)()
            Controlo(Of System.Windows.Forms.Control)(data, "txtData").Text = "01-09-2020"
            Controlo(Of Button)(data, "cmdOK").PerformClick()
            Assert.Equal("167|1837", posicoes.Rows(0).Cells(3).Value & "|" & posicoes.Rows(0).Cells(4).Value)
            Gravar(menu)

            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Assert.Equal("S", New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.Docente)
            Dim posicao = Assert.Single(New PessoalService().DaListaEscaloesPessoalExistente(id, 1).Where(Function(e) e.DataAlteracao <> ""))
            Assert.Equal("01-09-2020", posicao.DataAlteracao)
            Assert.Equal(1837.0, posicao.Vencimento)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A new non-teaching record (Novo): its pay position is an index typed in the Profissional tab beside its value, which shows
    ''' with the index once a bond without a step table is chosen (not before, alone over the empty step grid, where the index
    ''' typed was kept as the value and the index saved 0); saved, it opens again with that index and the payroll takes the
    ''' index's pay in the year's table (TabelaIndices: level 5 of the non-teaching levels).
    ''' </summary>
    <Fact>
    Public Sub Novo_NaoDocenteGravaOIndiceQueOVencimentoLe()
        Dim id = 0
        Try
            Dim menu = AbreMenuPessoal()
            AddHandler menu.PessoalSeleccionadoChanged, Sub(i) id = i
            Menu_Botao(menu, "Novo").PerformClick()
            PreencheIdentificacao(menu, "Teste Indice " & Guid.NewGuid().ToString("N").Substring(0, 8))
            PreencheSituacao(menu)
            Dim profissional = Separador(menu, "Profissional")
            Dim indice = Controlo(Of TextBox)(profissional, "txtIndice")
            Dim valor = Controlo(Of TextBox)(profissional, "txtVencimentoIndice")
            Assert.False(valor.Visible)
            Controlo(Of ComboBox)(profissional, "cmbVinculo").SelectedValue = 4
            Assert.True(indice.Visible AndAlso valor.Visible)
            indice.Text = "5"
            Controlo(Of System.Windows.Forms.Control)(profissional, "txtDataInicioContrato").Text = "01-09-2026"
            Controlo(Of System.Windows.Forms.Control)(profissional, "txtDataTermoContrato").Text = "31-08-2027"
            Gravar(menu)

            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Assert.Equal("5", Controlo(Of TextBox)(Separador(menu, "Profissional"), "txtIndice").Text)
            Dim v = New VencimentosService().CalculaVencimento(id, 2026, 11, InovarServices.GLOBAL_.FFService.GetFF_111(2026, ""), -1)
            Assert.Equal(1010.0, v.Vencimentos_DadosFunc.Vencimentos_Base)
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A new service period (JTempoServico, as TabTempoServico opens it) calculated and then left to be typed: an absence edited
    ''' before the period is saved replaces its line and puts the competition days in one box; with the automatic calculation on, an
    ''' added or deleted line gives the totals of the lines there, Recalcular keeps the line typed by hand, and the period is saved
    ''' with those figures.
    ''' </summary>
    <Fact>
    Public Sub JTempoServico_FaltaEditadaApagadaERecalculadaAntesDeGravar()
        AbreMenuPessoal()
        Dim id = NovaFicha("Teste Periodo " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (8, 1); INSERT INTO Faltas_Desconta_TempoServico (Fk_Falta, Antig30Mais, AntigTotal, Prog30Mais, ProgTotal, Conc30Mais, ConcTotal, AposentTotal) VALUES (8, 1, 0, 1, 0, 1, 0, 0), (1, 0, 1, 0, 1, 0, 1, 1)")
        Try
            Dim j As New JTempoServico With {.NovoRegisto = True, ._FK_Funcionario = id, .Docente = True}
            j.PopulateForm(False)
            j.Show()
            Controlo(Of ComboBox)(j, "CmbAnoLectivo").SelectedValue = 2024
            Controlo(Of TextBox)(j, "TxtEscola").Text = "Escola Teste"
            Controlo(Of System.Windows.Forms.Control)(j, "txtDataInicio").Text = "01-09-2024"
            Controlo(Of System.Windows.Forms.Control)(j, "txtDataTermo").Text = "31-08-2025"
            Controlo(Of TextBox)(j, "txtHorarioCompleto").Text = "22"
            Controlo(Of TextBox)(j, "txtHorario111").Text = "22"
            Dim calculo = Controlo(Of CheckBox)(j, "ckbNestaEscola")
            calculo.Checked = False : calculo.Checked = True : calculo.Checked = False
            Assert.Equal("365", Controlo(Of TextBox)(j, "txtDecorrido").Text)
            Dim faltas = Controlo(Of DataGridView)(j, "DGFaltas")
            Dim Falta = Sub(Tipo As Integer, Dias As String, Descontar As String) FaltaTempoServico(j, Tipo, Dias, Descontar)
            Controlo(Of Button)(j, "btNovaFalta").PerformClick()
            Falta(8, "40", "10")
            VencimentosTests.DuploClique(faltas, faltas.Rows(0))
            Falta(8, "50", "20")
            Assert.Equal({"50|20"}, faltas.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "|" & r.Cells(3).Value).ToArray())
            Assert.Equal("20", Controlo(Of TextBox)(j, "txtDescontar").Text)
            Assert.Equal("345", Controlo(Of TextBox)(j, "TxtAntesProfissionalizacao").Text)
            Assert.Equal("0", Controlo(Of TextBox)(j, "TxtDepoisProfissionalizacao").Text)

            calculo.Checked = True
            Controlo(Of Button)(j, "btNovaFalta").PerformClick()
            Falta(1, "5", "5")
            Assert.Equal("25", Controlo(Of TextBox)(j, "txtDescontar").Text)
            Assert.Equal("340", Controlo(Of TextBox)(j, "TxtAntiguidade").Text)
            faltas.CurrentCell = faltas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "5").Cells(0)
            Controlo(Of Button)(j, "btApagarFalta").PerformClick()
            Dialogo(Of MyYesOrNoMessageBox)().AcceptButton.PerformClick()
            Assert.Equal("20", Controlo(Of TextBox)(j, "txtDescontar").Text)
            Assert.Equal("345", Controlo(Of TextBox)(j, "TxtAntiguidade").Text)
            Assert.Equal("345", Controlo(Of TextBox)(j, "TxtAntesProfissionalizacao").Text)

            Controlo(Of Button)(j, "cmdRecalcular").PerformClick()
            Dialogo(Of MyYesOrNoMessageBox)().AcceptButton.PerformClick()
            Assert.Equal({"50|20"}, faltas.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "|" & r.Cells(3).Value).ToArray())
            Assert.Equal("20", Controlo(Of TextBox)(j, "txtDescontar").Text)
            Assert.Equal("345", Controlo(Of TextBox)(j, "TxtAntiguidade").Text)
            Controlo(Of Button)(j, "CmdGravar").PerformClick()

            Dim lido = Assert.Single(New PessoalService().DaListaPessoalTempoServico(id, True))
            Assert.Equal(20, lido.Tempo_Descontar)
            Assert.Equal(345, lido.Antiguidade)
            Assert.Equal(345, lido.ConcursoAntes + lido.ConcursoDepois)
            Assert.Equal({"50|20"}, lido.Lista_Faltas.Select(Function(f) f.Dias_Falta & "|" & f.Descontar_Dias).ToArray())
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (8, 1); DELETE FROM PessoalTempoServicoFaltas WHERE IDFuncionario = @id; " &
                  "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>An absence line of a service period (JTempoServico) typed in its panel and saved with its button.</summary>
    Private Shared Sub FaltaTempoServico(j As JTempoServico, Tipo As Integer, Dias As String, Descontar As String)
        Controlo(Of ComboBox)(j, "cmbTipoFalta").SelectedValue = Tipo
        Controlo(Of TextBox)(j, "txtDiasFalta").Text = Dias
        Controlo(Of TextBox)(j, "txtDiasDescontar").Text = Descontar
        Controlo(Of Button)(j, "btGravarFalta").PerformClick()
    End Sub

    ''' <summary>
    ''' A saved service period reopened as TabTempoServico opens it, with the automatic calculation on, keeps its absence lines: a
    ''' line added and saved with Gravar, then a line edited, one deleted and Recalcular, saved again; the absence of the register
    ''' (FaltasFuncionario) is saved once, and each reopening shows the lines saved.
    ''' </summary>
    <Fact>
    Public Sub JTempoServico_PeriodoGravadoGuardaAsFaltas()
        AbreMenuPessoal()
        Dim id = NovaFicha("Teste Periodo " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (8, 1); INSERT INTO Faltas_Desconta_TempoServico (Fk_Falta, Antig30Mais, AntigTotal, Prog30Mais, ProgTotal, Conc30Mais, ConcTotal, AposentTotal) VALUES (8, 1, 0, 1, 0, 1, 0, 0), (1, 0, 1, 0, 1, 0, 1, 1); " &
              "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo, MeioDia) VALUES (@id, 1, '2024-10-07', 0, 0), (@id, 1, '2024-10-08', 0, 0)", SQL.Parameter("id", id))
        Dim periodo As New DTOPessoalTempoServico With {.Ano = 2024, .AnoDescricao = "2024/25", .Escola = "Escola Teste", .DataInicio = "01-09-2024", .DataFim = "31-08-2025",
                                                        .Esta_Escola = True, .Horario_Completo = 22, .Horario_FF111 = 22, .Tempo_Decorrido = 365, .Tempo_Descontar = 5, .Antiguidade = 360}
        periodo.Lista_Faltas.Add(New DTOPessoalTempoServFaltas(0, 0, 8, "Doença", 35, 0, 5, 0))
        Call New PessoalService().GravaPessoalTempoServico(id, periodo, "teste")
        Dim Abre = Function()
                       Dim j As New JTempoServico With {.NovoRegisto = False, ._FK_Funcionario = id, .Docente = True,
                                                        .Tempo = New PessoalService().DaListaPessoalTempoServico(id, True).Single()}
                       j.PopulateForm(False)
                       j.Show()
                       Return j
                   End Function
        Dim Linhas = Function(j As JTempoServico) Controlo(Of DataGridView)(j, "DGFaltas").Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "|" & r.Cells(3).Value).OrderBy(Function(l) l).ToArray()
        Try
            Dim j = Abre()
            Controlo(Of Button)(j, "btNovaFalta").PerformClick()
            FaltaTempoServico(j, 8, "40", "10")
            Assert.Equal({"2|2", "35|5", "40|10"}, Linhas(j))
            Controlo(Of Button)(j, "CmdGravar").PerformClick()
            Dim lido = New PessoalService().DaListaPessoalTempoServico(id, True).Single()
            Assert.Equal(17, lido.Tempo_Descontar)
            Assert.Equal(348, lido.Antiguidade)
            j = Abre()
            Assert.Equal({"2|2", "35|5", "40|10"}, Linhas(j))

            Dim faltas = Controlo(Of DataGridView)(j, "DGFaltas")
            VencimentosTests.DuploClique(faltas, faltas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "40"))
            FaltaTempoServico(j, 8, "45", "15")
            faltas.CurrentCell = faltas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "35").Cells(0)
            Controlo(Of Button)(j, "btApagarFalta").PerformClick()
            Dialogo(Of MyYesOrNoMessageBox)().AcceptButton.PerformClick()
            Controlo(Of Button)(j, "cmdRecalcular").PerformClick()
            Dialogo(Of MyYesOrNoMessageBox)().AcceptButton.PerformClick()
            Assert.Equal({"2|2", "45|15"}, Linhas(j))
            Controlo(Of Button)(j, "CmdGravar").PerformClick()
            Assert.Equal(17, New PessoalService().DaListaPessoalTempoServico(id, True).Single().Tempo_Descontar)
            Assert.Equal({"2|2", "45|15"}, Linhas(Abre()))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (8, 1); DELETE FROM PessoalTempoServicoFaltas WHERE IDFuncionario = @id; " &
                  "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id; DELETE FROM FaltasFuncionario WHERE Id_Funcionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A teacher's new service period for the whole school year 2025/26 (JTempoServico), its end date chosen in the date dialog and a
    ''' bond chosen: it keeps the whole 22 holiday days (it got 15, prorated to the calendar year), and is saved with them and with the
    ''' bond's key and name, which it reads back (the key went into the name's column).
    ''' </summary>
    <Fact>
    Public Sub JTempoServico_AnoEscolarInteiroGravaAsFeriasEOVinculo()
        AbreMenuPessoal()
        Dim id = NovaFicha("Teste Ferias " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        Try
            Dim j As New JTempoServico With {.NovoRegisto = True, ._FK_Funcionario = id, .Docente = True}
            j.PopulateForm(False)
            j.Show()
            Controlo(Of ComboBox)(j, "CmbAnoLectivo").SelectedValue = 2025
            Controlo(Of System.Windows.Forms.Control)(j, "txtDataInicio").Text = "01-09-2025"
            Controlo(Of TextBox)(j, "txtHorarioCompleto").Text = "22"
            Controlo(Of TextBox)(j, "txtHorario111").Text = "22"
            Controlo(Of ComboBox)(j, "cmbVinculo").SelectedValue = 3
            Controlo(Of CheckBox)(j, "ckbNestaEscola").Checked = True
            GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Controlo(Of System.Windows.Forms.Control)(j, "txtDataTermo"), {EventArgs.Empty})
            Dim data = Dialogo(Of JInsereDataGeral)()
            Assert.Equal("31-08-2026", Controlo(Of TextBox)(data, "txtData").Text)
            Controlo(Of Button)(data, "btOK").PerformClick()
            Assert.Equal("22", Controlo(Of TextBox)(j, "txtFeriasConcedidas").Text)
            Controlo(Of Button)(j, "CmdGravar").PerformClick()
            Dim lido = Assert.Single(New PessoalService().DaListaPessoalTempoServico(id, True))
            Assert.Equal(22.0, lido.Ferias_Concedidas)
            Assert.Equal("3|Contratado", lido.FK_Vinculo & "|" & lido.Vinculo)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServicoFaltas WHERE IDFuncionario = @id; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A non-teaching member's new service period of 2026 (JTempoServico) with a whole-day and a 3-hour unjustified absence: the
    ''' absence is listed as 1 day and 3 hours and one holiday day is lost (an absence of hours counts no day, as in PE010).
    ''' </summary>
    <Fact>
    Public Sub JTempoServico_FaltaDeHorasNaoContaComoDia()
        AbreMenuPessoal()
        Dim id = NovaFicha("Teste Horas " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Dim sF As New FaltasService
        sF.GravaFaltasNormal(0, id, "09-06-2026", 0, 65, False, 0, "", "", False, 3, "", "", 0, 1, False, "", "", "servicos", False)
        sF.GravaFaltasNormal(0, id, "10-06-2026", 0, 65, False, 0, "", "", False, 0, "", "", 0, 1, False, "", "", "servicos", False)
        Try
            Dim j As New JTempoServico With {.NovoRegisto = True, ._FK_Funcionario = id, .Docente = False}
            j.PopulateForm(False)
            j.Show()
            Controlo(Of ComboBox)(j, "CmbAnoLectivo").SelectedValue = 2026
            Controlo(Of System.Windows.Forms.Control)(j, "txtDataTermo").Text = "31-12-2026"
            Controlo(Of TextBox)(j, "txtHorarioCompleto").Text = "35"
            Controlo(Of TextBox)(j, "txtHorario111").Text = "35"
            Controlo(Of CheckBox)(j, "ckbNestaEscola").Checked = True
            Dim linha = Assert.Single(Controlo(Of DataGridView)(j, "DGFaltas").Rows.Cast(Of DataGridViewRow)())
            Assert.Equal("1|3", linha.Cells(1).Value & "|" & linha.Cells(2).Value)
            Assert.Equal("1", Controlo(Of TextBox)(j, "txtFeriasFaltas").Text)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FaltasFuncionario WHERE Id_Funcionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A staff member's data-update request opened from the record's "Atualização de Dados" tab by the services: it offers its
    ''' fields to accept; accepted, the record shows the new address and the request is handled.
    ''' </summary>
    <Fact>
    Public Sub AtualizacaoDados_PedidoAceiteNaFicha()
        Dim id = NovaFicha("Teste Pedido " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Dim nada = New Date(1900, 1, 1)
        Dim s As New AtualizacaoDadosService
        s.SavePedidoAtualizacaoDados(0, id, New List(Of AtualizacaoDadosService.DtoAtualizaDadosDetail) From {
            New AtualizacaoDadosService.DtoAtualizaDadosDetail(0, "Morada", "Pessoal", "MORADA", AtualizacaoDadosService.TipodeCampoBD.String_, id,
                                                               "Rua A", False, 0, 0, nada, "Rua Nova", False, 0, 0, nada, False)}, "", Nothing, Nothing, "teste", "", False, Nothing)
        Try
            Dim menu = AbreFicha(id)
            Dim pedidos = Controlo(Of DataGridView)(Separador(menu, "Atualização de Dados"), "DGSubmissoes")
            Dim ver = pedidos.Columns("dgtImagemVerPedido").Index
            pedidos.CurrentCell = pedidos.Rows(0).Cells(ver)
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pedidos, {New System.Windows.Forms.DataGridViewCellEventArgs(ver, 0)})
            Dim consulta = Dialogo(Of JConsultaAtualizacaoDados)()
            Dim campos = Controlo(Of DataGridView)(consulta, "DGCamposAtualizar")
            Assert.Equal("Morada", Assert.Single(campos.Rows.Cast(Of DataGridViewRow)()).Cells(0).Value)
            Controlo(Of Button)(consulta, "btAceitarPedido").PerformClick()

            Assert.True(s.GetPedidoAtualizacaoDados(0, id, nada).Single()._DadosForamAtualizados)
            Assert.Equal("Rua Nova", Controlo(Of TextBox)(Separador(menu, "Identificação"), "TxtMorada").Text)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE d FROM PedidosAtualizacaoDadosDetalhe d JOIN PedidosAtualizacaoDados p ON p.PK_PedidoAtualizacaoDados = d.FK_PedidoAtualizacaoDados WHERE p.FK_Pessoal = @id",
                  SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PedidosAtualizacaoDados WHERE FK_Pessoal = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The "Atualização de Dados" tab of a record opened after another's: it shows the family allowance bracket saved in the
    ''' record, also where the pregnancy flag differs from the record shown before (the box, filled, recalculated it).
    ''' </summary>
    <Fact>
    Public Sub AtualizacaoDados_OutraFichaMostraOEscalaoGravado()
        Dim primeira = NovaFicha("Teste Escalao " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Dim gravida = NovaFicha("Teste Gravidez " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Rendimento_Agregado = 1000, Rendimento_Escalao = 300, Escalao_Subsidio = 2, Situacao_Gravidez = 1 WHERE PK_Pessoal = @id",
              SQL.Parameter("id", gravida))
        Try
            Dim menu = AbreFicha(primeira)
            ProcuraFicha(menu, gravida)
            Dim tab = Separador(menu, "Atualização de Dados")
            Assert.Equal("300|2", Controlo(Of TextBox)(tab, "txtRendimento_Escalao").Text & "|" & Controlo(Of TextBox)(tab, "txtEscalao").Text)
            menu.FindForm().Close()
        Finally
            Apaga(primeira, gravida)
        End Try
    End Sub

    ''' <summary>A staff member's data-update request submitted (Submeter pedido, Sim) with the number of dependants left blank: it is saved, the blank taken as 0.</summary>
    <Fact>
    Public Sub AtualizacaoDados_DependentesEmBrancoSubmete()
        Dim id = NovaFicha("Teste Pedido " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Try
            Dim tab = Separador(AbreFicha(id), "Atualização de Dados")
            Controlo(Of Button)(tab, "btEditarGravarDados").PerformClick()
            Controlo(Of TextBox)(tab, "TxtNumeroDependentes").Text = ""
            Controlo(Of TextBox)(tab, "TxtMorada").Text = "Rua Nova"
            Controlo(Of Button)(tab, "btEditarGravarDados").PerformClick()
            Dialogo(Of MyYesOrNoMessageBox)().AcceptButton.PerformClick()
            Assert.Single(New AtualizacaoDadosService().GetPedidoAtualizacaoDados(0, id, New Date(1900, 1, 1)))
            tab.FindForm().Close()
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE d FROM PedidosAtualizacaoDadosDetalhe d JOIN PedidosAtualizacaoDados p ON p.PK_PedidoAtualizacaoDados = d.FK_PedidoAtualizacaoDados WHERE p.FK_Pessoal = @id; " &
                  "DELETE FROM PedidosAtualizacaoDados WHERE FK_Pessoal = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A data-update request with an attachment, opened by the services (JConsultaAtualizacaoDados): a double-click on a field
    ''' to accept sends no file; one on the attachment sends it into the downloads folder.
    ''' </summary>
    <Fact>
    Public Sub AtualizacaoDados_DuploCliqueSoNoAnexoAbreDocumento()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = NovaFicha("Teste Anexo " & marca, "N", NIFValido())
        Dim nada = New Date(1900, 1, 1)
        Call New AtualizacaoDadosService().SavePedidoAtualizacaoDados(0, id, New List(Of AtualizacaoDadosService.DtoAtualizaDadosDetail) From {
            New AtualizacaoDadosService.DtoAtualizaDadosDetail(0, "Morada", "Pessoal", "MORADA", AtualizacaoDadosService.TipodeCampoBD.String_, id,
                                                               "Rua A", False, 0, 0, nada, "Rua Nova", False, 0, 0, nada, False)}, "",
            New List(Of InovarServices.DALDTOsPESSOAL.DTOAnexoFalta) From {New InovarServices.DALDTOsPESSOAL.DTOAnexoFalta(0, "anexo_" & marca & ".txt", "Comprovativo", Text.Encoding.UTF8.GetBytes("morada"))},
            Nothing, "teste", "", False, Nothing)
        Dim pasta = If(System.Configuration.ConfigurationManager.AppSettings("PastaDownloads"), "downloads")
        Dim ficheiro = IO.Path.Combine(If(IO.Path.IsPathRooted(pasta), pasta, IO.Path.Combine(Utils.GetPhysicalWebPath(), pasta)), "anexo_" & marca & ".txt")
        Try
            Dim menu = AbreFicha(id)
            Dim pedidos = Controlo(Of DataGridView)(Separador(menu, "Atualização de Dados"), "DGSubmissoes")
            Dim ver = pedidos.Columns("dgtImagemVerPedido").Index
            pedidos.CurrentCell = pedidos.Rows(0).Cells(ver)
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pedidos, {New System.Windows.Forms.DataGridViewCellEventArgs(ver, 0)})
            Dim consulta = Dialogo(Of JConsultaAtualizacaoDados)()
            VencimentosTests.DuploClique(Controlo(Of DataGridView)(consulta, "DGCamposAtualizar"), Controlo(Of DataGridView)(consulta, "DGCamposAtualizar").Rows(0))
            Assert.False(IO.File.Exists(ficheiro))
            VencimentosTests.DuploClique(Controlo(Of DataGridView)(consulta, "DGAnexos"), Controlo(Of DataGridView)(consulta, "DGAnexos").Rows(0))
            Assert.Equal("morada", IO.File.ReadAllText(ficheiro))
            consulta.Close()
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE d FROM PedidosAtualizacaoDadosDetalhe d JOIN PedidosAtualizacaoDados p ON p.PK_PedidoAtualizacaoDados = d.FK_PedidoAtualizacaoDados WHERE p.FK_Pessoal = @id",
                  SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PedidosAtualizacaoDados WHERE FK_Pessoal = @id", SQL.Parameter("id", id))
            IO.File.Delete(ficheiro)
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The career progression tab (TabProgCarreira): a person added with Novo (JEscolherFuncProgCarreira) shows the date of the
    ''' record's current step; given a new index in the row's dialog (JProgCarreiraND) and saved with the new level's date, they are
    ''' saved with the new position's pay, listed again with that date and saved a second time without complaint; the others are not listed.
    ''' </summary>
    <Fact>
    Public Sub ProgressaoCarreira_GravadaEMostradaDeNovo()
        Dim id = NovaFicha("Teste Progride " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        Dim outro = NovaFicha("Teste Fica " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Indice = 205 WHERE PK_Pessoal IN (@a, @b); INSERT INTO PessoalEscaloes (IDFuncionario, FK_Escalao, Escalao, Indice, DataAlteracao) VALUES (@a, 3, '3', 205, '2018-09-01')",
              SQL.Parameter("a", id), SQL.Parameter("b", outro))
        Dim processo = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc
        Try
            Dim menu = AbreMenuPessoal()
            Procura(menu, CStr(processo))
            Dim tab = Separador(menu, "Progressão na Carreira")
            Controlo(Of Button)(tab, "btNovo").PerformClick()
            Dim escolha = Dialogo(Of JEscolherFuncProgCarreira)()
            Dim lista = escolha.Controls.OfType(Of DataGridView)().Single()
            lista.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Tag) = id).Cells(0).Value = True
            escolha.Controls.OfType(Of Button)().Single().PerformClick()
            Dim grelha = Controlo(Of DataGridView)(tab, "DGProgressao")
            Dim linha = Function() grelha.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CInt(r.Cells(1).Value) = processo).ToList()
            Assert.Equal("01-09-2018", Assert.Single(linha()).Cells("dgtDataEscalaoAnterior").Value)
            VencimentosTests.DuploClique(grelha, linha()(0))
            Dim jp = Dialogo(Of JProgCarreiraND)()
            Assert.Equal("01-09-2018", Controlo(Of System.Windows.Forms.Control)(jp, "txtDataEscalaoAtual").Text)
            Controlo(Of TextBox)(jp, "txtIndice").Text = "218"
            Controlo(Of Button)(jp, "CmdGravar").PerformClick()
            Assert.Single(linha()).Cells("dgtDataEscalaoAtual").Value = "01-09-2026"
            For vez = 1 To 2
                Controlo(Of Button)(tab, "btnGravar").PerformClick()
                Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
                Assert.Equal("01-09-2026", Assert.Single(linha()).Cells("dgtDataEscalaoAtual").Value)
            Next
            Assert.DoesNotContain(grelha.Rows.Cast(Of DataGridViewRow)(), Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalProgressaoCarreira)._FKPessoal = outro)
            Dim gravado = SQL.Q(SQL.BdItem.Pessoal, "SELECT NovoIndice, NovoVencimentoBase FROM ProgressaoCarreira WHERE FK_Pessoal = @a", SQL.Parameter("a", id)).Rows(0)
            Assert.Equal("218|2398", CInt(gravado(0)) & "|" & CDbl(gravado(1)))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ProgressaoCarreira WHERE FK_Pessoal IN (@a, @b); DELETE FROM PessoalEscaloes WHERE IDFuncionario = @a", SQL.Parameter("a", id), SQL.Parameter("b", outro))
            Apaga(id, outro)
        End Try
    End Sub

    ''' <summary>
    ''' TabProgCarreira: a person added with Novo, given a new level's date and unticked for payroll, is hidden by the active-only
    ''' filter with those edits kept, and Gravar saves them although the row is not shown.
    ''' </summary>
    <Fact>
    Public Sub ProgressaoCarreira_FiltroGuardaEdicoesEGravaEscondidos()
        Dim id = NovaFicha("Teste Escondido " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Indice = 205 WHERE PK_Pessoal = @a", SQL.Parameter("a", id))
        Try
            Dim menu = AbreFicha(id)
            Dim tab = Separador(menu, "Progressão na Carreira")
            Controlo(Of Button)(tab, "btNovo").PerformClick()
            Dim escolha = Dialogo(Of JEscolherFuncProgCarreira)()
            escolha.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Tag) = id).Cells(0).Value = True
            escolha.Controls.OfType(Of Button)().Single().PerformClick()
            Dim grelha = Controlo(Of DataGridView)(tab, "DGProgressao")
            Dim linha = Function() grelha.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOPessoalProgressaoCarreira)._FKPessoal = id).ToList()
            Assert.Single(linha()).Cells("dgtDataEscalaoAtual").Value = "01-09-2026"
            linha()(0).Cells("dgtchkAtivoVencimento").Value = False
            Controlo(Of CheckBox)(tab, "chkAtivos").Checked = True
            Assert.Empty(linha())
            Controlo(Of Button)(tab, "btnGravar").PerformClick()
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Dim gravado = SQL.Q(SQL.BdItem.Pessoal, "SELECT AtivoParaVencimento, NovaDataEscalao FROM ProgressaoCarreira WHERE FK_Pessoal = @a", SQL.Parameter("a", id)).Rows(0)
            Assert.Equal("False|01-09-2026", CBool(gravado(0)) & "|" & CDate(gravado(1)).ToString("dd-MM-yyyy"))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ProgressaoCarreira WHERE FK_Pessoal = @a", SQL.Parameter("a", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>At a multi-currency school (Config.MultiMoeda = 1) a record opened from MenuPessoal loads with its tabs.</summary>
    <Fact>
    Public Sub MultiMoeda_FichaAbre()
        Dim nome = "Teste Moeda " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = NovaFicha(nome, "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET MultiMoeda = 1")
        Try
            Dim menu = AbreFicha(id)
            Assert.Equal(nome, Controlo(Of TextBox)(Separador(menu, "Identificação"), "txtNome").Text)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET MultiMoeda = NULL")
            Apaga(id)
        End Try
    End Sub

    ''' <summary>A switch from a teacher's record to a non-teaching one, which shows the Horário page, leaves the page
    ''' the user was on marked and alone on show, and each tab chosen next shows its own page.</summary>
    <Fact>
    Public Sub TabsPessoal_TrocaDeFichaMantemOSeparadorMostrado()
        Dim docente = NovaFicha("Teste Docente " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        Dim naoDocente = NovaFicha("Teste Nao Docente " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        Try
            Dim menu = AbreFicha(docente)
            Dim tabs = Ficha(menu).Controls.OfType(Of TabControl)().Single()
            Dim mostrados = Function() tabs.TabPages.Cast(Of System.Windows.Forms.Control)().Where(Function(p) p.Visible).Select(Function(p) p.Text)
            Separador(menu, "Progressão na Carreira")
            ProcuraFicha(menu, naoDocente)
            Assert.Contains("Horário", tabs.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
            Assert.Equal("Progressão na Carreira", tabs.SelectedTab.Text)
            Assert.Equal({"Progressão na Carreira"}, mostrados())
            For Each titulo In {"Validador", "Transferência"}
                Separador(menu, titulo)
                Assert.Equal({titulo}, mostrados())
            Next
            Separador(menu, "Horário")
            ProcuraFicha(menu, docente)
            Assert.Equal({tabs.SelectedTab.Text}, mostrados())
            menu.FindForm().Close()
        Finally
            Apaga(docente, naoDocente)
        End Try
    End Sub

    ''' <summary>After Gravar the staff list, filled again, has as its current row the person whose record is shown: a new
    ''' record saved while another person's row was current (the list kept that row's place). That new non-teaching record,
    ''' made after a teacher's, is saved without the teacher's group (the hidden group box kept it). So is that record
    ''' opened again right after the teacher's (one clear of the bound group box chose its first group).</summary>
    <Fact>
    Public Sub MenuPessoal_GravarPoeNaListaAPessoaDaFicha()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim outra = NovaFicha("AAA Lista " & marca, "S", "")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET FK_CodigoGrupo = 5 WHERE PK_Pessoal = @id", SQL.Parameter("id", outra))
        Dim id = 0
        Try
            Dim menu = AbreFicha(outra)
            AddHandler menu.PessoalSeleccionadoChanged, Sub(i) id = i
            Menu_Botao(menu, "Novo").PerformClick()
            PreencheIdentificacao(menu, "ZZZ Lista " & marca)
            Controlo(Of TextBox)(Separador(menu, "Fiscal"), "TxtNIF").Text = NIFValido()
            PreencheSituacao(menu)
            Gravar(menu)
            Dim grelha = Controlo(Of System.Windows.Forms.DataGridView)(menu, "DGListaProfessores")
            Assert.Equal(id, CType(grelha.CurrentRow.Tag, DTOListaPessoal).PK_Pessoal)
            Assert.Equal({grelha.CurrentRow.Index}, grelha.SelectedRows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) r.Index))
            Assert.Equal(0, New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncSitProfissional.FK_CodigoGrupo)
            Dim processo = CStr(New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc)
            ProcuraFicha(menu, outra)
            Procura(menu, processo)
            Gravar(menu)
            Assert.Equal(0, New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncSitProfissional.FK_CodigoGrupo)
            menu.FindForm().Close()
        Finally
            Apaga(id, outra)
        End Try
    End Sub

    ''' <summary>A record linked to its user (Fk_TabelaUtilizadores, which sign-in opens) keeps the link when Gravar saves it (it became 0).</summary>
    <Fact>
    Public Sub MenuPessoal_GravarMantemOUtilizadorLigado()
        Dim id = NovaFicha("Teste Ligado " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = 990047 WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Try
            Dim menu = AbreFicha(id)
            PreencheSituacao(menu)
            Gravar(menu)
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Assert.Equal(990047, New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.FK_TabelaUtilizadores)
            menu.FindForm().Close()
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>A QZP teacher's Provimento row shows the zones beside the new zone ("Novo QZP", which the 157 px zone box,
    ''' left empty, covered), and the record is saved with both and, opened again with them, saved a second time; switched to
    ''' Professor do Quadro, it is saved without the hidden Novo QZP.</summary>
    <Fact>
    Public Sub MenuPessoal_ProfessorQZPGravadoDuasVezes()
        Dim id = NovaFicha("Teste QZP " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Vinculo = 2, FK_CategoriaProfissional = 2, FK_Situacao = 1, FK_CodigoGrupo = 5 WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalEscaloes (IDFuncionario, DataAlteracao, FK_Escalao, Escalao, Anos, Indice, Vencimento, Posicao_Remuneratoria) VALUES (@id, '2020-09-01', 1, '1', 4, 167, 1837, '1')", SQL.Parameter("id", id))
        Try
            Dim menu = AbreMenuPessoal()
            Dim processo = CStr(New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc)
            Procura(menu, processo)
            Dim provimento = Controlo(Of ComboBox)(Separador(menu, "Profissional"), "CmbProvimento")
            Dim novo = Controlo(Of ComboBox)(Separador(menu, "Profissional"), "cmbQZPNovo")
            Assert.True(provimento.Visible AndAlso novo.Visible AndAlso provimento.Right < novo.Left)
            provimento.SelectedValue = "3#03"
            novo.SelectedValue = 4
            Gravar(menu)
            Procura(menu, processo)
            Assert.Equal("3#03|4", provimento.SelectedValue & "|" & novo.SelectedValue)
            Gravar(menu)

            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
            Dim sit = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncSitProfissional
            Assert.Equal("3|03|4", sit.FK_Provimento & "|" & sit.CodigoProvimento_ME & "|" & sit._FKQZPNovo)
            Controlo(Of ComboBox)(Separador(menu, "Profissional"), "CmbCategoriaProfissional").SelectedValue = 1
            Gravar(menu)
            sit = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncSitProfissional
            Assert.Equal("1|0", sit.FK_CategoriaProfissional & "|" & sit._FKQZPNovo)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>The first record opened after sign-in, with no situation, shows no "Escola onde Exerce" (the Situação
    ''' handler hides it for every situation but 3) and is saved without asking for that school.</summary>
    <Fact>
    Public Sub MenuPessoal_PrimeiraFichaSemSituacaoGravaSemEscola()
        Dim id = NovaFicha("Teste Situacao " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", NIFValido())
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET FK_CategoriaProfissional = 20 WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Try
            Dim menu = AbreFicha(id)
            Assert.False(Controlo(Of ComboBox)(Separador(menu, "Profissional"), "CmbEscolaOndeLecciona").Visible)
            Gravar(menu)
            Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Select(Function(m) m.ConteudoMensagem))
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>A non-teaching record loaded into the timetable after a teacher's is saved without the teacher's hours.</summary>
    <Fact>
    Public Sub DadosHorario_NaoDocenteDepoisDeDocenteGravaSemHoras()
        Dim ecra As New DadosHorario
        ecra.PopulateForm(New DTODadosFuncActivProfissional With {.Horas1Ciclo = 20, .ApoioPre = 2}, True)
        ecra.PopulateForm(New DTODadosFuncActivProfissional, False)
        Dim novo = ecra.SaveDadosHorario()
        Assert.Equal(0.0, novo.Horas1Ciclo)
        Assert.Equal(0.0, novo.ApoioPre)
    End Sub

End Class

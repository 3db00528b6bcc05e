Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The staff record's screens under Xvfb, as TabsPessoal joins them, against the MariaDB of db/.</summary>
Public Class PessoalTelasTests

    Private Shared Function Controlo(Of T)(Ecra As System.Windows.Forms.Control, Nome As String) As T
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
    ''' An accumulated service record between dates (TabTempoServico → JTempoAcumulado): the days start as the whole period; changed
    ''' and saved, the record holds it as an accumulated one (year -1) and GravouDados is raised.
    ''' </summary>
    <Fact>
    Public Sub JTempoAcumulado_GravaRegistoEntreDatas()
        System.Web.HttpContext.Current = Programa.CriaContexto()
        System.Web.HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Dim servico As New PessoalService
        Dim ident As New DTODadosFuncIdentificacao With {.Nome = "Teste Acumulado " & Guid.NewGuid().ToString("N").Substring(0, 8), .Docente = "S",
                                                          .NumProc = servico.DaUltimoNumeroProcesso() + 1}
        Dim id = servico.GravaPessoal(ident, Nothing, Nothing, New DTODadosFuncSitProfissional, Nothing, New DTODadosFuncActivProfissional, Nothing,
                                      New DTODadosFuncFiscaisBancarios, Nothing, New DTODadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing,
                                      New DTOPessoalSubsidioFamiliar, New DTOPessoalMaterialEscola, "teste", Nothing, New DTOPessoalTempoServRecuperacao, Nothing)
        Try
            Dim tsac As New DTOPessoalTempoServico(0, -1, "", "", "01-09-2000", "31-08-2001", 0, 0, 0, 0, 0, "", 0, 0, True, 1, "", "", "", 0, "", "", 0.0, 0.0, 0.0, 0, 0, "",
                                                   New List(Of DTOPessoalTempoServFaltas), 0, 0, 0, 0.0, False, False, False, False, "", 0)
            Dim ecra As New JTempoAcumulado With {.Text = "TEMPO DE SERVIÇO ACUMULADO"}
            Dim gravou = False
            AddHandler ecra.GravouDados, Sub() gravou = True
            ecra.PopulateForm(id, tsac)
            ecra.Show()
            Assert.Equal("365", Controlo(Of TextBox)(ecra, "txtAntiguidade").Text)
            Assert.Equal("365", Controlo(Of TextBox)(ecra, "txtProgressao").Text)
            Controlo(Of TextBox)(ecra, "txtEscola").Text = "Escola Antiga"
            Controlo(Of TextBox)(ecra, "txtProgressao").Text = "300"
            Controlo(Of Button)(ecra, "btGravar").PerformClick()

            Assert.True(gravou)
            Dim lido = Assert.Single(servico.DaListaPessoalTempoServico(id, True))
            Assert.Equal(-1, lido.Ano)
            Assert.Equal("Escola Antiga", lido.Escola)
            Assert.Equal("01-09-2000", lido.DataInicio)
            Assert.Equal(365, lido.Antiguidade)
            Assert.Equal(300, lido.Progressao)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        End Try
    End Sub

End Class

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

End Class

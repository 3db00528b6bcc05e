Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The staff record's jobs through PessoalService, as the record's tabs call it, against the MariaDB that ./test.sh loads.</summary>
Public Class PessoalTests

    Private ReadOnly Servico As New PessoalService

    ''' <summary>A new record as TabDadosPessoais.SaveDadosPessoais builds it, with the fiscal NIF and a cessation part.</summary>
    Private Function NovoFuncionario(Nome As String, Docente As String, NIF As String, BI As String, Optional DataCessacao As String = "") As DTOLeFuncionario
        Dim f As New DTOLeFuncionario
        f.DTO_DadosFuncIdentificacao = New DTODadosFuncIdentificacao(0, Servico.DaUltimoNumeroProcesso() + 1, "", "", Nome, "F", Docente, "03-04-1980",
                                       1, 6, BI, "01-02-2020", "", True, 0, 0, 0, 0, 0, "Rua A", 0, "", "912345678", "a@escola.example", 0, 0, "",
                                       False, "", "", "", "", "", False, False, 0, "", "")
        f.DTO_DadosFuncFiscaisBancarios.NumContribuinte = NIF
        f.DTO_DadosFuncCessacaoFuncoes = New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", "", "", If(DataCessacao = "", 0, 1), DataCessacao, DataCessacao = "", "")
        Return f
    End Function

    Private Function Grava(f As DTOLeFuncionario, Optional Descendentes As List(Of DTOPessoalDescendentes) = Nothing,
                           Optional Escaloes As List(Of DTOEscaloesPessoal) = Nothing) As Integer
        Return Servico.GravaPessoal(f.DTO_DadosFuncIdentificacao, New List(Of DTOHabilitacoesPessoal), New List(Of DTOEstagiosPessoal),
                                    f.DTO_DadosFuncSitProfissional, Escaloes, f.DTO_DadosFuncActivProfissional, New List(Of DTOPessoalCargos),
                                    f.DTO_DadosFuncFiscaisBancarios, New List(Of DTOPessoalDescontos), f.DTO_DadosFuncCessacaoFuncoes,
                                    New List(Of DTOPessoalTempoServico), New List(Of DTOPessoalAccaoFormacao), Descendentes,
                                    f.DTO_DadosFuncSubFamiliar, f._DtoMaterialEscola, "teste (127.0.0.1)", New List(Of DTOPessoalAvalDesempenho),
                                    f._DTOPessoalTempoServRecuperacao, New List(Of DTOPessoalAvalDesempAulasObs))
    End Function

    Private Shared Sub Apaga(ParamArray ids As Integer())
        For Each id In ids
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalDescendentes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Next
    End Sub

    ''' <summary>btnGravar on a new record, then reopening it: the next process number, every part and the lists read back.</summary>
    <Fact>
    Public Sub GravaPessoal_NovoFuncionarioLeDeVolta()
        Dim nome = "Teste Grava " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f = NovoFuncionario(nome, "S", "123456789", "11111111")
        Dim processo = f.DTO_DadosFuncIdentificacao.NumProc
        f.DTO_DadosFuncSitProfissional = New DTODadosFuncSitProfissional With {.FK_CategoriaProfissional = 3, .Indice = 167, .FK_Vinculo = 2, .Data_InicioContrato = "01-09-2024"}
        Dim descendentes As New List(Of DTOPessoalDescendentes) From {New DTOPessoalDescendentes(0, 0, "Filha", "F", "05-06-2015", 10, True, False)}
        Dim escaloes As New List(Of DTOEscaloesPessoal) From {New DTOEscaloesPessoal(0, 4, "4", 4, 167, 1800.5, "01-09-2024", "01-09-2028", "")}
        Dim id = Grava(f, descendentes, escaloes)
        Try
            Assert.True(id > 0)
            Assert.Equal(processo, Servico.DaUltimoNumeroProcesso())
            Assert.True(descendentes(0).PK_PessoalDescendentes > 0)

            Dim lido = Servico.LeDadosFuncionarioIdentificacao(id, 2026)
            With lido.DTO_DadosFuncIdentificacao
                Assert.Equal(id, .PK_Pessoal)
                Assert.Equal(nome, .Nome)
                Assert.Equal(processo, .NumProc)
                Assert.Equal("03-04-1980", .DataNascimento)
                Assert.Equal("01-02-2020", .DataEmissaoIdentificacao)
                Assert.Equal("", .DataValidadeIdentificacao)
                Assert.True(.ValidadeTipoIdentNaoAplica)
                Assert.Equal("912345678", .Telemovel)
                Assert.Equal("a@escola.example", .E_Mail)
            End With
            Assert.Equal("123456789", lido.DTO_DadosFuncFiscaisBancarios.NumContribuinte)
            Assert.Equal(167, lido.DTO_DadosFuncSitProfissional.Indice)
            Assert.Equal(2, lido.DTO_DadosFuncSitProfissional.FK_Vinculo)
            Assert.Equal("01-09-2024", lido.DTO_DadosFuncSitProfissional.Data_InicioContrato)

            Dim filhos = Servico.DaListaPessoalDescendentes(id)
            Assert.Equal("Filha", Assert.Single(filhos).Nome_Descendente)
            Assert.True(filhos(0).Abono_Familia)
            Dim escalao = Assert.Single(Servico.DaListaEscaloesPessoalExistente(id, 3))
            Assert.Equal(1800.5, escalao.Vencimento)
            Assert.Equal("01-09-2028", escalao.DataMudanca)

            ' Saving again updates the same rows.
            lido.DTO_DadosFuncIdentificacao.Morada = "Rua B"
            filhos(0).Nome_Descendente = "Filha Maria"
            Assert.Equal(id, Grava(lido, filhos))
            Assert.Equal("Rua B", Servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.Morada)
            Assert.Equal("Filha Maria", Assert.Single(Servico.DaListaPessoalDescendentes(id)).Nome_Descendente)
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>The staff list that the search runs over: active/inactive by the cessation date, teachers/non-teaching, NIF and ID document carried.</summary>
    <Fact>
    Public Sub DaListaPessoal_AtivosInativosPorTipo()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim ativo = Grava(NovoFuncionario("Teste Ativo " & marca, "S", "222333444", "BI" & marca))
        Dim saiu = Grava(NovoFuncionario("Teste Saiu " & marca, "N", "555666777", "X" & marca, "31-08-2020"))
        Try
            Dim docentes = Servico.DaListaPessoal(True, 1)
            Dim l = Assert.Single(docentes.Where(Function(x) x.PK_Pessoal = ativo))
            Assert.Equal("222333444", l.NIF_Funcionario)
            Assert.Equal("BI" & marca, l.Campo_Extra)
            Assert.Equal("S", l.Docente)
            Assert.DoesNotContain(docentes, Function(x) x.PK_Pessoal = saiu)
            Assert.DoesNotContain(Servico.DaListaPessoal(True, 2), Function(x) x.PK_Pessoal = ativo)
            Assert.Contains(Servico.DaListaPessoal(False, 0), Function(x) x.PK_Pessoal = saiu)
            Assert.DoesNotContain(Servico.DaListaPessoal(True, 0), Function(x) x.PK_Pessoal = saiu)
        Finally
            Apaga(ativo, saiu)
        End Try
    End Sub

    ''' <summary>The duplicate checks of SaveDadosPessoais and CopiarFichaIdentificacao: ID document, name (a namesake with another NIF passes), NIF per category.</summary>
    <Fact>
    Public Sub Verificacoes_DuplicadosPorCategoria()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nome = "Teste Duplicado " & marca
        Dim id = Grava(NovoFuncionario(nome, "S", "987654321", "D" & marca))
        Try
            Dim processo = Servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc
            Assert.Equal({"Proc. " & processo & " - " & nome}, Servico.VerificaBIJaExiste(0, "D" & marca, "S", True).ToArray())
            Assert.Empty(Servico.VerificaBIJaExiste(id, "D" & marca, "S", True))
            Assert.Empty(Servico.VerificaBIJaExiste(0, "D" & marca, "N", True))

            Assert.True(Servico.VerificaNomeJaExiste(0, nome, "", "S", True))
            Assert.True(Servico.VerificaNomeJaExiste(0, nome, "987654321", "S", True))
            Assert.False(Servico.VerificaNomeJaExiste(0, nome, "111222333", "S", True))
            Assert.False(Servico.VerificaNomeJaExiste(id, nome, "", "S", True))
            Assert.False(Servico.VerificaNomeJaExiste(0, nome, "", "N", True))

            Assert.True(Servico.VerificaNIFJaExiste(0, 987654321, "S", True))
            Assert.False(Servico.VerificaNIFJaExiste(0, 987654321, "N", True))
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>JTempoServico's save and TabTempoServico's delete: a service period with an absence that discounts reads back with it; deleting it takes both.</summary>
    <Fact>
    Public Sub TempoServico_PeriodoComFaltasGravaLeApaga()
        Dim id = Grava(NovoFuncionario("Teste Tempo " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "", "T1"))
        Try
            Dim faltas As New List(Of DTOPessoalTempoServFaltas) From {New DTOPessoalTempoServFaltas(0, 0, 3, "Doença", 5, 0, 5, 0)}
            Dim ts As New DTOPessoalTempoServico(0, 2024, "2024/2025", "Escola A", "01-09-2024", "31-08-2025", 360, 360, 355, 0, 0, "", 365, 5, True, 1,
                                                 "QA", "Quadro", "110", 7, "1.º Ciclo", "", 0, 0, 0, 25, 0, "", faltas, 25, 0, 22, 3,
                                                 False, False, False, False, "0", 1)
            Dim servico As New PessoalService
            Dim pk = servico.GravaPessoalTempoServico(id, ts, "teste")
            Dim lido = Assert.Single(servico.DaListaPessoalTempoServico(id, True))
            Assert.Equal(pk, lido.PK_PessoalTempoServico)
            Assert.Equal("01-09-2024", lido.DataInicio)
            Assert.Equal(355, lido.Progressao)
            Assert.Equal("1.º Ciclo", lido.Nome_Grupo)
            Dim falta = Assert.Single(lido.Lista_Faltas)
            Assert.Equal("Doença", falta.Nome_Falta)
            Assert.Equal(5.0, falta.Descontar_Dias)

            servico.ApagaPessoalTempoServico(pk, "teste")
            Assert.Empty(servico.DaListaPessoalTempoServico(id, True))
            Assert.Empty(servico.DaListaPessoalTempoServicoFaltas(pk))
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>The ID checksum that SaveDadosPessoais runs for a BI (type 1) or a citizen card (type 6).</summary>
    <Fact>
    Public Sub Validador_DigitoDeControloBIeCC()
        Dim v As New ValidadorPessoalService
        Assert.True(v.VerificarSeBIValidoECalculaDigito("12345678"))
        Assert.True(v.VerificarSeBIValidoECalculaDigito("123456789"))
        Assert.False(v.VerificarSeBIValidoECalculaDigito("123456788"))
        Assert.False(v.VerificarSeBIValidoECalculaDigito("1234A678"))
        Assert.True(v.ValidaCC("12345678 9 ZZ1"))
        Assert.False(v.ValidaCC("12345678 9 ZZ2"))
        Assert.False(v.ValidaCC("123456788"))
    End Sub

End Class

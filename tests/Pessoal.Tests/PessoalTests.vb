Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The staff record's jobs through PessoalService, as the record's tabs call it, against the MariaDB that ./test.sh loads.</summary>
Public Class PessoalTests

    ''' <summary>
    ''' Shared by every test except the service-period one, whose local variable servico hides this
    ''' field because Visual Basic names are case-insensitive.
    ''' </summary>
    Private ReadOnly Servico As New PessoalService

    ''' <summary>A new record as TabDadosPessoais.SaveDadosPessoais builds it, with the fiscal NIF and a cessation part.</summary>
    Private Function NovoFuncionario(Nome As String, Docente As String, NIF As String, BI As String, Optional DataCessacao As String = "") As DTOLeFuncionario
        ' The new DTOLeFuncionario must already hold its fiscal, situation, activity, family,
        ' material and recovery parts, since they are read or written below without being created.
        Dim f As New DTOLeFuncionario
        ' Key 0 marks a new record, and the process number is one past the current highest. The
        ' first test checks that saving uses up exactly this number. The empty validity date is
        ' paired with True, which reads back as ValidadeTipoIdentNaoAplica.
        f.DTO_DadosFuncIdentificacao = New DTODadosFuncIdentificacao(0, Servico.DaUltimoNumeroProcesso() + 1, "", "", Nome, "F", Docente, "03-04-1980",
                                       1, 6, BI, "01-02-2020", "", True, 0, 0, 0, 0, 0, "Rua A", 0, "", "912345678", "a@escola.example", 0, 0, "",
                                       False, "", "", "", "", "", False, False, 0, "", "")
        ' The NIF is written onto the existing fiscal part rather than passed in, so an empty NIF
        ' leaves a record with no contributor number.
        f.DTO_DadosFuncFiscaisBancarios.NumContribuinte = NIF
        ' Two arguments follow from the date: an empty date gives 0 and True, and a date such as
        ' "31-08-2020" gives 1 and False. DaListaPessoal then treats the record as having left.
        f.DTO_DadosFuncCessacaoFuncoes = New DTODadosFuncCessacaoFuncoes("", "", "", "", "", "", "", "", If(DataCessacao = "", 0, 1), DataCessacao, DataCessacao = "", "")
        Return f
    End Function

    ''' <summary>
    ''' Returns the key GravaPessoal gives the record. Descendants and steps are optional and stay
    ''' Nothing when omitted. The other list parts get empty lists, so only the parts each test
    ''' builds are written.
    ''' </summary>
    Private Function Grava(f As DTOLeFuncionario, Optional Descendentes As List(Of DTOPessoalDescendentes) = Nothing,
                           Optional Escaloes As List(Of DTOEscaloesPessoal) = Nothing) As Integer
        ' The record's own parts are passed through. A record read back from the database
        ' therefore carries its keys, and saving it again updates rather than inserts, as the
        ' first test relies on.
        Return Servico.GravaPessoal(f.DTO_DadosFuncIdentificacao, New List(Of DTOHabilitacoesPessoal), New List(Of DTOEstagiosPessoal),
                                    f.DTO_DadosFuncSitProfissional, Escaloes, f.DTO_DadosFuncActivProfissional, New List(Of DTOPessoalCargos),
                                    f.DTO_DadosFuncFiscaisBancarios, New List(Of DTOPessoalDescontos), f.DTO_DadosFuncCessacaoFuncoes,
                                    New List(Of DTOPessoalTempoServico), New List(Of DTOPessoalAccaoFormacao), Descendentes,
                                    f.DTO_DadosFuncSubFamiliar, f._DtoMaterialEscola, "teste (127.0.0.1)", New List(Of DTOPessoalAvalDesempenho),
                                    f._DTOPessoalTempoServRecuperacao, New List(Of DTOPessoalAvalDesempAulasObs))
    End Function

    ''' <summary>
    ''' Shared because it touches no instance state. The ParamArray lets one Finally clean up
    ''' several records. An id of 0 simply matches no rows.
    ''' </summary>
    Private Shared Sub Apaga(ParamArray ids As Integer())
        For Each id In ids
            ' Child rows go first and the Pessoal row last, so no descendant or step row is left
            ' pointing at a record that no longer exists.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalDescendentes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalEscaloes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        Next
    End Sub

    ''' <summary>btnGravar on a new record, then reopening it: the next process number, every part and the lists read back.</summary>
    <Fact>
    Public Sub GravaPessoal_NovoFuncionarioLeDeVolta()
        ' An eight-character GUID prefix makes the name unique per run. Lookups by name then find
        ' only this run's row, even if an earlier run left rows behind.
        Dim nome = "Teste Grava " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f = NovoFuncionario(nome, "S", "123456789", "11111111")
        ' Read before saving so it can be compared with both the service's last number and the
        ' reread record.
        Dim processo = f.DTO_DadosFuncIdentificacao.NumProc
        ' Replaces the default situation part. Index, link and contract start are checked after
        ' rereading.
        f.DTO_DadosFuncSitProfissional = New DTODadosFuncSitProfissional With {.FK_CategoriaProfissional = 3, .Indice = 167, .FK_Vinculo = 2, .Data_InicioContrato = "01-09-2024"}
        ' Key 0 makes this a new descendant. After the save, GravaPessoal has written the new key
        ' into this same object.
        Dim descendentes As New List(Of DTOPessoalDescendentes) From {New DTOPessoalDescendentes(0, 0, "Filha", "F", "05-06-2015", 10, True, False)}
        Dim escaloes As New List(Of DTOEscaloesPessoal) From {New DTOEscaloesPessoal(0, 4, "4", 4, 167, 1800.5, "01-09-2024", "01-09-2028", "")}
        ' Assigned before Try: if the save throws there is no id to clean up, and the Finally is
        ' not reached.
        Dim id = Grava(f, descendentes, escaloes)
        Try
            Assert.True(id > 0)
            ' Holds only if no other record was saved between building and checking, because the
            ' expected value is the highest number at that moment.
            Assert.Equal(processo, Servico.DaUltimoNumeroProcesso())
            ' Proves GravaPessoal writes generated keys back into the list items it was given.
            Assert.True(descendentes(0).PK_PessoalDescendentes > 0)

            ' Reread from the database rather than trusting the DTOs above, so each assertion
            ' checks what was stored. The year argument is the same 2026 used throughout.
            Dim lido = Servico.LeDadosFuncionarioIdentificacao(id, 2026)
            With lido.DTO_DadosFuncIdentificacao
                Assert.Equal(id, .PK_Pessoal)
                Assert.Equal(nome, .Nome)
                Assert.Equal(processo, .NumProc)
                Assert.Equal("03-04-1980", .DataNascimento)
                Assert.Equal("01-02-2020", .DataEmissaoIdentificacao)
                ' The empty validity date round-trips as an empty string, not as a default date.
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
            ' Called with 3, the same value given as FK_CategoriaProfissional above. Single fails
            ' if the step was stored twice or not at all.
            Dim escalao = Assert.Single(Servico.DaListaEscaloesPessoalExistente(id, 3))
            ' The decimal salary must keep its .5, so the column does not round to whole units.
            Assert.Equal(1800.5, escalao.Vencimento)
            Assert.Equal("01-09-2028", escalao.DataMudanca)

            ' Saving again updates the same rows.
            lido.DTO_DadosFuncIdentificacao.Morada = "Rua B"
            ' This item came from DaListaPessoalDescendentes and carries its stored key, so saving
            ' it must rename the row, not add a second one.
            filhos(0).Nome_Descendente = "Filha Maria"
            ' No step list is passed this time. The check is only that the same key comes back and
            ' the descendant is updated in place.
            Assert.Equal(id, Grava(lido, filhos))
            Assert.Equal("Rua B", Servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.Morada)
            ' Single also proves no duplicate descendant was inserted by the second save.
            Assert.Equal("Filha Maria", Assert.Single(Servico.DaListaPessoalDescendentes(id)).Nome_Descendente)
        Finally
            ' Runs even when an assertion fails, so a failed run does not leave its record in the
            ' shared database.
            Apaga(id)
        End Try
    End Sub

    ''' <summary>The staff list that the search runs over: active/inactive by the cessation date, teachers/non-teaching, NIF and ID document carried.</summary>
    <Fact>
    Public Sub DaListaPessoal_AtivosInativosPorTipo()
        ' One marker serves both records, and their BI numbers are built from it so the ID
        ' document check can compare exact text.
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        ' An active teacher: docente "S" and no cessation date.
        Dim ativo = Grava(NovoFuncionario("Teste Ativo " & marca, "S", "222333444", "BI" & marca))
        ' A non-teaching record with a cessation date, so it counts as having left.
        Dim saiu = Grava(NovoFuncionario("Teste Saiu " & marca, "N", "555666777", "X" & marca, "31-08-2020"))
        Try
            ' As the assertions show, True with 1 lists active teachers, True with 2 leaves out
            ' this teacher, False with 0 includes the one who left, and True with 0 excludes that
            ' one.
            Dim docentes = Servico.DaListaPessoal(True, 1)
            ' Filtered by key because the list holds every staff row in the database. Single
            ' proves the record appears once.
            Dim l = Assert.Single(docentes.Where(Function(x) x.PK_Pessoal = ativo))
            Assert.Equal("222333444", l.NIF_Funcionario)
            ' Campo_Extra carries the ID document number given when the record was built.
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
        ' The BI "D" plus the marker is unique per run, so the duplicate lookups below can only
        ' match this record.
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nome = "Teste Duplicado " & marca
        Dim id = Grava(NovoFuncionario(nome, "S", "987654321", "D" & marca))
        Try
            ' The process number is reread because the expected message embeds it.
            Dim processo = Servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.NumProc
            ' With 0 as the record to exclude, the lookup returns one message per match, formatted
            ' "Proc. <number> - <name>".
            Assert.Equal({"Proc. " & processo & " - " & nome}, Servico.VerificaBIJaExiste(0, "D" & marca, "S", True).ToArray())
            ' Passing the record's own key excludes it, which is how editing an existing record
            ' avoids flagging itself.
            Assert.Empty(Servico.VerificaBIJaExiste(id, "D" & marca, "S", True))
            ' The check is per category: the same BI under "N" finds nothing, because the record
            ' was saved as "S".
            Assert.Empty(Servico.VerificaBIJaExiste(0, "D" & marca, "N", True))

            ' An empty NIF counts a same-named person as a duplicate.
            Assert.True(Servico.VerificaNomeJaExiste(0, nome, "", "S", True))
            Assert.True(Servico.VerificaNomeJaExiste(0, nome, "987654321", "S", True))
            ' A namesake with a different NIF is not a duplicate. With the same NIF, as on the
            ' line before, it is.
            Assert.False(Servico.VerificaNomeJaExiste(0, nome, "111222333", "S", True))
            Assert.False(Servico.VerificaNomeJaExiste(id, nome, "", "S", True))
            Assert.False(Servico.VerificaNomeJaExiste(0, nome, "", "N", True))

            ' The NIF is compared as a number here, and again only within the record's category.
            Assert.True(Servico.VerificaNIFJaExiste(0, 987654321, "S", True))
            Assert.False(Servico.VerificaNIFJaExiste(0, 987654321, "N", True))
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>JTempoServico's save and TabTempoServico's delete: a service period with an absence that discounts reads back with it; deleting it takes both.</summary>
    <Fact>
    Public Sub TempoServico_PeriodoComFaltasGravaLeApaga()
        ' No NIF and a fixed BI "T1" are enough here, because nothing in this test looks records
        ' up by those values.
        Dim id = Grava(NovoFuncionario("Teste Tempo " & Guid.NewGuid().ToString("N").Substring(0, 8), "S", "", "T1"))
        Try
            ' An absence of 5 days to discount. The test reads back its name and the 5.0
            ' discounted days.
            Dim faltas As New List(Of DTOPessoalTempoServFaltas) From {New DTOPessoalTempoServFaltas(0, 0, 3, "Doença", 5, 0, 5, 0)}
            ' A 2024/25 period at "Escola A" whose progression of 355 is read back below, carrying
            ' the absence list.
            Dim ts As New DTOPessoalTempoServico(0, 2024, "2024/2025", "Escola A", "01-09-2024", "31-08-2025", 360, 360, 355, 0, 0, "", 365, 5, True, 1,
                                                 "QA", "Quadro", "110", 7, "1.º Ciclo", "", 0, 0, 0, 25, 0, "", faltas, 25, 0, 22, 3,
                                                 False, False, False, False, "0", 1)
            Dim servico As New PessoalService
            ' Returns the key of the new period. The same key later selects its absences and
            ' deletes the period.
            Dim pk = servico.GravaPessoalTempoServico(id, ts, "teste")
            ' True asks for the full list, and the absences come nested in each period as
            ' Lista_Faltas.
            Dim lido = Assert.Single(servico.DaListaPessoalTempoServico(id, True))
            Assert.Equal(pk, lido.PK_PessoalTempoServico)
            Assert.Equal("01-09-2024", lido.DataInicio)
            Assert.Equal(355, lido.Progressao)
            Assert.Equal("1.º Ciclo", lido.Nome_Grupo)
            Dim falta = Assert.Single(lido.Lista_Faltas)
            Assert.Equal("Doença", falta.Nome_Falta)
            Assert.Equal(5.0, falta.Descontar_Dias)
            ' An absence can be deleted on its own, leaving its period in place.
            servico.ApagaPessoalTempoServicoFalta(falta.PK_PessoalTempoServFaltas, "teste")
            Assert.Empty(servico.DaListaPessoalTempoServicoFaltas(pk))

            ' Deleting the period by its key leaves the record with no periods.
            servico.ApagaPessoalTempoServico(pk, "teste")
            Assert.Empty(servico.DaListaPessoalTempoServico(id, True))
            Assert.Empty(servico.DaListaPessoalTempoServicoFaltas(pk))
        Finally
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' A data-update request as TabAtualizacaoDados submits it (the fields named as the screen names them): accepted, its
    ''' changed fields reach the record; another refused with a reason leaves the record as it was.
    ''' </summary>
    <Fact>
    Public Sub AtualizacaoDados_AceiteAlteraFichaRecusadoNao()
        ' A non-teaching record whose address starts as "Rua A" and mobile as "912345678", the
        ' values the request's initial values match.
        Dim id = Grava(NovoFuncionario("Teste Pedido " & Guid.NewGuid().ToString("N").Substring(0, 8), "N", "", "P1"))
        Dim s As New AtualizacaoDadosService
        ' 1 January 1900 stands for "no date" in both the detail DTOs and the request lookup.
        Dim nada = New Date(1900, 1, 1)
        Try
            ' Each detail names a screen label, table, column and field type, then an initial and
            ' a new value. Text goes in the string slots and numbers in the numeric ones.
            Dim campos As New List(Of AtualizacaoDadosService.DtoAtualizaDadosDetail) From {
                New AtualizacaoDadosService.DtoAtualizaDadosDetail(0, "Morada", "Pessoal", "MORADA", AtualizacaoDadosService.TipodeCampoBD.String_, id,
                                                                   "Rua A", False, 0, 0, nada, "Rua Nova", False, 0, 0, nada, False),
                New AtualizacaoDadosService.DtoAtualizaDadosDetail(0, "Dependentes", "Pessoal", "NUMFIL", AtualizacaoDadosService.TipodeCampoBD.Numero, id,
                                                                   "", False, 0, 0, nada, "", False, 2, 0, nada, False),
                New AtualizacaoDadosService.DtoAtualizaDadosDetail(0, "Telemóvel", "Pessoal", "Telemovel", AtualizacaoDadosService.TipodeCampoBD.String_, id,
                                                                   "912345678", False, 0, 0, nada, "912345678", False, 0, 0, nada, False)}
            ' Key 0 creates a new request for the record and returns its key.
            Dim pedido = s.SavePedidoAtualizacaoDados(0, id, campos, "", Nothing, Nothing, "teste", "", False, Nothing)
            ' Three fields were sent but only two are stored. The mobile's initial and new values
            ' are equal, so the unchanged field is dropped.
            Assert.Equal(2, s.GetPedidoAtualizacaoDadosDetails(pedido).Count)
            ' Looked up by record key with 0 as the request key. A request that has not been
            ' validated is not marked as applied.
            Assert.False(Assert.Single(s.GetPedidoAtualizacaoDados(0, id, nada))._DadosForamAtualizados)

            ' Validating with acceptance writes the new values into the record. The address
            ' becomes "Rua Nova" and the NUMFIL column shows up as TotalDependentes 2.
            s.SavePedidoAtualizacaoDados_Validacao(pedido, True, False, "", Nothing, Nothing, "revisor", Nothing)
            Dim ficha = New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026)
            Assert.Equal("Rua Nova", ficha.DTO_DadosFuncIdentificacao.Morada)
            Assert.Equal(2, ficha.DTO_DadosFuncFiscaisBancarios.TotalDependentes)
            ' Looked up here by request key, with 0 for the record.
            Assert.True(s.GetPedidoAtualizacaoDados(pedido, 0, nada).Single()._DadosForamAtualizados)

            ' The initial value is reset to the address as it now stands, so the second request
            ' describes a real change from "Rua Nova".
            campos(0)._ValorInicialTexto = "Rua Nova" : campos(0)._ValorTexto = "Rua Recusada"
            ' Take(1) sends only the address field.
            Dim recusado = s.SavePedidoAtualizacaoDados(0, id, campos.Take(1).ToList(), "", Nothing, Nothing, "teste", "", False, Nothing)
            ' Differs from the accepting call only in its third argument and the reason. The
            ' record keeps "Rua Nova" and the request keeps the reason.
            s.SavePedidoAtualizacaoDados_Validacao(recusado, True, True, "Sem comprovativo", Nothing, Nothing, "revisor", Nothing)
            Assert.Equal("Rua Nova", New PessoalService().LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncIdentificacao.Morada)
            Assert.Equal("Sem comprovativo", s.GetPedidoAtualizacaoDados(recusado, 0, nada).Single()._MotivoRecusouPedido)
        Finally
            ' Details are deleted through a join on their request before the requests themselves,
            ' so none are left without a parent row.
            SQL.X(SQL.BdItem.Pessoal, "DELETE d FROM PedidosAtualizacaoDadosDetalhe d JOIN PedidosAtualizacaoDados p ON p.PK_PedidoAtualizacaoDados = d.FK_PedidoAtualizacaoDados WHERE p.FK_Pessoal = @id",
                  SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PedidosAtualizacaoDados WHERE FK_Pessoal = @id", SQL.Parameter("id", id))
            ' Change log rows for the record are also removed before the record itself.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalLogAlteracoes WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>The validator (MenuValidacaoPessoal.btValidar): a record without IBAN and with a wrong NIF is listed under those errors; a complete one is not.</summary>
    <Fact>
    Public Sub Validador_ListaFuncionariosComErros()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The NIF "123456788" differs from the valid "123456789" used elsewhere only in its last
        ' digit. No IBAN is set.
        Dim errado = Grava(NovoFuncionario("Teste Validar Errado " & marca, "N", "123456788", "V1" & marca))
        Dim certo = NovoFuncionario("Teste Validar Certo " & marca, "N", "123456789", "V2" & marca)
        ' Only this record gets an IBAN, so the two records differ in both checked fields.
        certo.DTO_DadosFuncFiscaisBancarios.IBAN = "PT50003501230000000000026"
        Dim idCerto = Grava(certo)
        Try
            ' The validator runs over the whole database, so the checks below look only for these
            ' two keys in each error's list.
            Dim erros = New ValidadorPessoalService().RunValidadorPessoal(1, 2026, "2026/2027", 2026, False, True)
            ' A helper that takes the staff keys listed under one error type. Single makes the
            ' test fail if that type is missing or appears twice in the result.
            Dim pks = Function(t As InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal) erros.Single(Function(e) e.Tipo_Erro = t).Lista_Funcionarios.Select(Function(f) f.PK_Pessoal).ToList()
            ' An invalid NIF is listed under the same type as a missing one.
            Assert.Contains(errado, pks(InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Funcionarios_Sem_NIF))
            Assert.Contains(errado, pks(InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Funcionarios_Sem_IBAN))
            Assert.DoesNotContain(idCerto, pks(InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Funcionarios_Sem_NIF))
            Assert.DoesNotContain(idCerto, pks(InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Funcionarios_Sem_IBAN))
            ' Tem_Erro is set on the error type because at least this record is listed under it.
            Assert.True(erros.Single(Function(e) e.Tipo_Erro = InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Funcionarios_Sem_NIF).Tem_Erro)
        Finally
            Apaga(errado, idCerto)
        End Try
    End Sub

    ''' <summary>The ID checksum that SaveDadosPessoais runs for a BI (type 1) or a citizen card (type 6).</summary>
    <Fact>
    Public Sub Validador_DigitoDeControloBIeCC()
        Dim v As New ValidadorPessoalService
        ' The BI check takes 8 digits, or 9 where the last is the control digit. Changing only
        ' that digit makes it fail, and a letter among the digits makes it fail too.
        Assert.True(v.VerificarSeBIValidoECalculaDigito("12345678"))
        Assert.True(v.VerificarSeBIValidoECalculaDigito("123456789"))
        Assert.False(v.VerificarSeBIValidoECalculaDigito("123456788"))
        Assert.False(v.VerificarSeBIValidoECalculaDigito("1234A678"))
        ' The citizen card number is given with its spaces. Changing only its last character makes
        ' it fail.
        Assert.True(v.ValidaCC("12345678 9 ZZ1"))
        Assert.False(v.ValidaCC("12345678 9 ZZ2"))
        ' A bare BI-style number is not accepted as a citizen card.
        Assert.False(v.ValidaCC("123456788"))
    End Sub

    ''' <summary>
    ''' The check of training hours still to use, as JValidaAccaoHorasPUtil calls it (PopulateForm, then Gravar on the ticked rows):
    ''' an action of 30 hours with 10 + 12 used per step and 0 saved is listed with 8 correct hours; saved, the record holds 8
    ''' and the check no longer lists it.
    ''' </summary>
    <Fact>
    Public Sub AccaoFormacao_HorasPorUtilizarVerificaECorrige()
        Dim nome = "Teste Horas " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' "Teste Horas " is 12 characters, so Substring(12) is the GUID marker and the BI is
        ' unique per run.
        Dim f = NovoFuncionario(nome, "S", "123456789", "H" & nome.Substring(12))
        ' An action of 30 hours with 10 and 12 hours used at steps "3" and "4", and no hours
        ' recorded as still to use.
        Dim accao As New DTOPessoalAccaoFormacao(0, "2024", "Formação " & nome, 30, "", 1.2, New List(Of DTODocumentoPessoalAccaoFormacao), "CFAE", "", "", "",
                                                 False, False, 0, False, New List(Of DTOPessoalAcaoFormHorasEscalao) From {
                                                     New DTOPessoalAcaoFormHorasEscalao(0, "3", 10), New DTOPessoalAcaoFormHorasEscalao(0, "4", 12)})
        ' Called directly so the action list can be passed. Nothing is given for the other list
        ' parts.
        Dim id = Servico.GravaPessoal(f.DTO_DadosFuncIdentificacao, Nothing, Nothing, f.DTO_DadosFuncSitProfissional, Nothing, f.DTO_DadosFuncActivProfissional, Nothing,
                                      f.DTO_DadosFuncFiscaisBancarios, Nothing, f.DTO_DadosFuncCessacaoFuncoes, Nothing,
                                      New List(Of DTOPessoalAccaoFormacao) From {accao}, Nothing, f.DTO_DadosFuncSubFamiliar,
                                      f._DtoMaterialEscola, "teste", Nothing, f._DTOPessoalTempoServRecuperacao, Nothing)
        Try
            Dim validador As New ValidadorPessoalService
            ' The check lists every action whose hours to use look wrong. This run's row is picked
            ' out by the unique name.
            Dim dto = validador.Check_AccaoFormacaoHorasPorUtilizar().Single(Function(a) a._Nome = nome)
            Assert.Equal(f.DTO_DadosFuncIdentificacao.NumProc, dto._Processo)
            Assert.Equal("2024", dto._AnoFormacao)
            Assert.Equal(30.0, dto._Horas)
            ' The step hours are summed: 10 + 12 = 22.
            Assert.Equal(22.0, dto._HorasEscalao)
            Assert.Equal(0.0, dto._HorasPorUtilizar)
            ' The correct hours to use are 30 − 22 = 8, against the 0 stored.
            Assert.Equal(8.0, dto._HorasCorretas)

            ' Call is needed because a Visual Basic statement cannot begin with New. The DTO from
            ' the check is saved back as it was listed.
            Call New AuxiliosServiceNew().UpdateAcoesFormacaoHorasPorUtilizar(New List(Of InovarServices.DALDTOsPESSOAL.DTOAccaoFormacaoHorasPUtilizar) From {dto}, "teste (127.0.0.1)")
            ' The stored hours still to use now equal the 8 worked out by the check.
            Assert.Equal(8.0, Servico.DaListaPessoalAccaoFormacao(id).Single()._NumHorasPorUtilizar)
            ' The check no longer lists the action, because stored and correct hours now agree.
            Assert.DoesNotContain(validador.Check_AccaoFormacaoHorasPorUtilizar(), Function(a) a._Nome = nome)
        Finally
            ' Hours per step are deleted through their action's key before the actions, and both
            ' before the record.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalAcaoFormacaoHorasEscalao WHERE FK_RegBioAccaoFormacao IN (SELECT Pk_RegBioAccaoFormacao FROM RegBioAccaoFormacao WHERE IDFuncionario = @id)", SQL.Parameter("id", id))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RegBioAccaoFormacao WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The validator's schools of service periods without a valid school code (MenuValidacaoPessoal → TabValidacaoTempoServicoCodEscola):
    ''' a period at a school with code "0" lists the school, JFuncionariosTempoServ's list shows who served there, and the code saved
    ''' from the tab clears it.
    ''' </summary>
    <Fact>
    Public Sub Validador_CodigoEscolaTempoServicoListaECorrige()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nome = "Teste Cod Escola " & marca
        ' The school name carries the marker, because the validator groups this error by school
        ' name.
        Dim escola = "Escola Sem Codigo " & marca
        Dim id = Grava(NovoFuncionario(nome, "S", "", "C" & marca))
        Try
            ' The final arguments give the school code "0", which the validator reports as an
            ' invalid code.
            Dim ts As New DTOPessoalTempoServico(0, 2023, "2023/2024", escola, "01-09-2023", "31-08-2024", 360, 360, 360, 0, 0, "", 365, 0, False, 1,
                                                 "QA", "Quadro", "110", 7, "1.º Ciclo", "", 0, 0, 0, 25, 0, "", New List(Of DTOPessoalTempoServFaltas), 25, 0, 22, 3,
                                                 False, False, False, False, "0", 1)
            Servico.GravaPessoalTempoServico(id, ts, "teste")
            Dim validador As New ValidadorPessoalService
            ' A lambda, so each call reruns the validator and the check after the update sees
            ' fresh data.
            Dim semCodigo = Function() validador.RunValidadorPessoal(1, 2026, "2026/2027", 2026, False, True).
                                Single(Function(e) e.Tipo_Erro = InovarServices.DALDTOsPESSOAL.TipoErroValidacaoPessoal.Formato_Codigo_Escola_Invalido_CGA)
            ' In this error type, Nome_Funcionario holds the school name, not a person.
            Dim linha = semCodigo().Lista_Funcionarios.Single(Function(f) f.Nome_Funcionario = escola)
            ' Outras_Observacoes counts the periods at that school: one here.
            Assert.Equal("1 registo", linha.Outras_Observacoes)

            Dim aux As New AuxiliosServiceNew
            ' Looks up by school name. Each tuple gives the person's name, "Sim" and the year
            ' description in its second to fourth items.
            Dim pessoas = aux.GetPessoalRegistos_TempoServico(escola)
            Dim p = Assert.Single(pessoas)
            Assert.Equal(nome, p.Item2)
            Assert.Equal("Sim", p.Item3)
            Assert.Equal("2023/2024", p.Item4)

            ' The map goes from school name to code, and the code is written to that school's
            ' periods.
            aux.UpdateCodigosEscola_TempoServico(New Dictionary(Of String, String) From {{escola, "1234"}}, "teste")
            Assert.DoesNotContain(semCodigo().Lista_Funcionarios, Function(f) f.Nome_Funcionario = escola)
            ' The code saved from the map is stored on the period as _CodigoEscolaME.
            Assert.Equal("1234", Servico.DaListaPessoalTempoServico(id, True).Single()._CodigoEscolaME)
        Finally
            ' The periods are deleted here because Apaga only removes descendants, steps and the
            ' record.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>
    ''' The school's posts and their yearly hand-over: a post added as TabCargosEscola/JEditarCargoEscola save it is offered to
    ''' JCargo, refused as a duplicate, and, once held in 2023/24 (saved with the record), listed with its holder; JMigrarCargos
    ''' gives it again for 2024/25 with new hours, after which the holder counts as already having it.
    ''' </summary>
    <Fact>
    Public Sub Cargos_TabelaDaEscolaAtribuiEMigraAnoLetivo()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim cargos As New CargosService
        ' A manual post under code "05". Its description carries the marker so the duplicate
        ' checks match only this run.
        Dim novo As New DTOCargosDocente(0, "05", "Diretor de turma", "Diretor de turma 5.º A " & marca, True, False)
        ' Returns the new post's key. The DTO's own key is not filled in, as checked first in the
        ' Try.
        Dim pkCargo = cargos.SaveCargoSituacaoDocente(novo, "teste")
        Dim f = NovoFuncionario("Teste Cargo " & marca, "S", "", "K" & marca)
        ' The post's key is passed twice, for the 2023/24 year, with 2 hours, which are read back
        ' later.
        Dim cargo As New DTOPessoalCargos(0, 0, pkCargo, False, pkCargo, novo._DescricaoEscola, "05", "2023/24", "01-09-2023", "31-08-2024", 2, 1)
        cargo.Ano_Civil = 2023
        Dim id = Servico.GravaPessoal(f.DTO_DadosFuncIdentificacao, Nothing, Nothing, f.DTO_DadosFuncSitProfissional, Nothing, f.DTO_DadosFuncActivProfissional,
                                      New List(Of DTOPessoalCargos) From {cargo}, f.DTO_DadosFuncFiscaisBancarios, Nothing, f.DTO_DadosFuncCessacaoFuncoes, Nothing,
                                      Nothing, Nothing, f.DTO_DadosFuncSubFamiliar, f._DtoMaterialEscola, "teste", Nothing, f._DTOPessoalTempoServRecuperacao, Nothing)
        Try
            ' Confirms the save leaves the DTO's key at 0, so every later lookup uses the returned
            ' key.
            Assert.Equal(0, novo.PKCargoSitucaoPD)
            Assert.Contains(cargos.GetListaCargosSituacaoDocente(2024, True), Function(c) c.PKCargoSitucaoPD = pkCargo AndAlso c._RegistoManual AndAlso c.CodCargo = "05")
            ' The equivalence list carries code "05" only as a non-manual entry.
            Assert.Contains(cargos.GetListaCargosSituacaoDocenteParaEquivalencia(2024), Function(c) c.CodCargo = "05" AndAlso Not c._RegistoManual)
            ' With 0 as the post to exclude, the same description is a duplicate. Excluding the
            ' post's own key on the next line, it is not.
            Assert.True(cargos.CheckJaExisteCargo(0, novo._DescricaoEscola))
            Assert.False(cargos.CheckJaExisteCargo(pkCargo, novo._DescricaoEscola))
            ' Lists the holders of the post as text containing their names, and this post has
            ' exactly one.
            Assert.Contains("Teste Cargo " & marca, Assert.Single(cargos.CheckJaExisteCargoAssociado(pkCargo)))

            Dim sNew As New PessoalServiceNew
            Assert.Contains(sNew.GetListaCargosDoAno("2023/24"), Function(c) c.PKCargoSitucaoPD = pkCargo AndAlso c.CargoSituacao = novo._DescricaoEscola)
            ' The holder is read back as a post DTO that can be migrated, with its 2 hours.
            Dim titular = Assert.Single(sNew.GetListaPessoalCargosDoAno("2023/24", pkCargo))
            Assert.Equal(id, titular.FK_Pessoal)
            Assert.Equal(2.0, titular.Num_Horas)
            ' Before migration, nobody holds the post in 2024/25.
            Assert.Empty(sNew.CheckCargoJaExisteAnoLetivoPessoal(New List(Of Integer) From {id}, pkCargo, "2024/25"))

            ' The migrated post takes these new values, not the ones from 2023/24.
            titular.Num_Horas = 3 : titular.Reducao_CL = 2
            ' Migrating to 2024 gives the new year its dates: 01-09-2024 to 31-08-2025, as checked
            ' below.
            sNew.MigrateCargosDocentesAnoLetivo(New List(Of DTOPessoalCargos) From {titular}, pkCargo, 2024, "2024/25", "teste")
            ' After migration, the holder counts as already having the post in 2024/25.
            Assert.Equal(New List(Of Integer) From {id}, sNew.CheckCargoJaExisteAnoLetivoPessoal(New List(Of Integer) From {id}, pkCargo, "2024/25"))
            Dim novoAno = Servico.DaListaPessoalCargos(id).Single(Function(c) c.Ano_Lectivo = "2024/25")
            Assert.Equal(3.0, novoAno.Num_Horas)
            Assert.Equal(2.0, novoAno.Reducao_CL)
            Assert.Equal("01-09-2024", novoAno.Data_Inicio)
            Assert.Equal("31-08-2025", novoAno.Data_Termo)
            Assert.Equal(pkCargo, novoAno.FK_Cargo)
        Finally
            ' The holder's rows are deleted before the post itself.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalCargos WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            cargos.DeleteCargoSituacaoDocente(pkCargo, "teste")
            Apaga(id)
        End Try
        ' Runs only if the Try completed, and checks that deleting the post takes it off the
        ' school's list.
        Assert.DoesNotContain(cargos.GetListaCargosSituacaoDocente(2024, False), Function(c) c.PKCargoSitucaoPD = pkCargo)
    End Sub

    ''' <summary>The evaluation grades JAvalDesempenhoIgefe offers: the grades of the record's evaluations, keyed as JAvalDesempenho saves them.</summary>
    <Fact>
    Public Sub AvaliacaoDesempenho_TiposComoCodigoENota()
        ' Each type is a tuple of a code as text and the grade's name.
        Dim tipos = New TabelasGeraisService().GetTiposAvaliacaoDesempenho()
        Assert.Contains(Tuple.Create("1", "Excelente"), tipos)
        Assert.Contains(Tuple.Create("5", "Insuficiente"), tipos)
        Dim notas = New InovarServices.GLOBAL_.ComboBoxService().DaListaNotasAvaliacaoDesempenho(0, True)
        ' Every grade offered must appear as its table key turned to text, paired with the grade's
        ' text.
        Assert.All(notas, Sub(n) Assert.Contains(Tuple.Create(CStr(n.PK_TabelaAvaliacaoDesempenho), n.Nota_Avaliacao), tipos))
    End Sub

    ''' <summary>
    ''' Frozen-time recovery (MenuValidacaoPessoal → JRecuperacaoCongelamento): a teacher with a half timetable in 2006/07 (inside the
    ''' first freeze) and a full one from September 2010 to August 2012 (partly inside the second) is listed with the freeze days
    ''' worked out per period; saved, the record holds them and the teacher is no longer listed.
    ''' </summary>
    <Fact>
    Public Sub Congelamento_CalculaListaEGravaNaFicha()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim nome = "Teste Congelamento " & marca
        Dim id = Grava(NovoFuncionario(nome, "S", "", "G" & marca))
        Try
            Dim s As New PessoalService
            ' A half timetable, 11 of 22 hours, in 2006/07. Only the fields the calculation reads
            ' are set.
            s.GravaPessoalTempoServico(id, New DTOPessoalTempoServico With {.Ano = 2006, .AnoDescricao = "2006/2007", .Escola = "Escola A", .DataInicio = "01-09-2006",
                                       .DataFim = "31-08-2007", .Tempo_Decorrido = 365, .Antiguidade = 365, .Horario_FF111 = 11, .Horario_Completo = 22}, "teste")
            ' A full timetable over two school years, from September 2010 to August 2012.
            s.GravaPessoalTempoServico(id, New DTOPessoalTempoServico With {.Ano = 2010, .AnoDescricao = "2010/2012", .Escola = "Escola B", .DataInicio = "01-09-2010",
                                       .DataFim = "31-08-2012", .Tempo_Decorrido = 730, .Antiguidade = 730, .Horario_FF111 = 22, .Horario_Completo = 22}, "teste")
            Dim ts As New TempoServicoService
            ' Lists teachers whose freeze days still need working out, picked here by the unique
            ' name.
            Dim item = ts.GetDocentesTratarCongelamento(2026).Single(Function(d) d._Nome = nome)
            Dim p1 = Assert.Single(item._DetalheP1)
            Assert.Equal("Escola A", p1._Escola)
            Assert.Equal(365, p1._DecorridoCalculado)
            ' The first freeze counts the year in proportion to the timetable: 365 × 11 / 22 =
            ' 182.5.
            Assert.Equal(182.5, p1._CalculoFinal)
            ' The 182.5 days become the whole number 183.
            Assert.Equal(183, item._ValorP1)
            Dim p2 = Assert.Single(item._DetalheP2)
            ' The expected count implies the second freeze is counted from 1 January 2011, both
            ' ends included: 608 days apart plus 1 gives 609.
            Assert.Equal(CInt((New Date(2012, 8, 31) - New Date(2011, 1, 1)).TotalDays) + 1, p2._DecorridoCalculado)
            ' With a full timetable there is no scaling, so the period's days are the total.
            Assert.Equal(p2._DecorridoCalculado, item._ValorP2)

            ' Saves the values worked out into the record's recovery part.
            ts.UpdateRegistosCongelamentoProgressao(New List(Of InovarServices.DALDTOsPESSOAL.DTOTempoServicoCongelamento) From {item}, "teste")
            Dim rec = s.LeDadosFuncionarioIdentificacao(id, 2026)._DTOPessoalTempoServRecuperacao
            Assert.Equal(183, rec._CalculoCongelamento1P)
            Assert.Equal(item._ValorP2, rec._CalculoCongelamento2P)
            ' Once the values are saved, the teacher is no longer listed.
            Assert.DoesNotContain(ts.GetDocentesTratarCongelamento(2026), Function(d) d._Nome = nome)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = @id", SQL.Parameter("id", id))
            Apaga(id)
        End Try
    End Sub

    ''' <summary>TabTempoServico's freeze recalculation per period: a year of the first freeze counts its days there (by timetable), one of the second its days there.</summary>
    <Fact>
    Public Sub Congelamento_ValoresPorPeriodoDoSeparador()
        Dim ts As New TempoServicoService
        ' The two lists of years are passed in, so the freeze years are decided by the caller, not
        ' by the service.
        Dim congelados As New List(Of Integer) From {2004, 2005, 2006, 2007}
        Dim descongelados As New List(Of Integer) From {2010, 2011, 2012, 2013, 2014, 2015, 2016, 2017}
        ' A first-freeze year with timetable 11 of 22: Item1 is 365 × 11 / 22 = 182.5, and Item3,
        ' the second freeze, stays 0.
        Dim r1 = ts.GetValuesCongelamentoProgressao(New Date(2006, 9, 1), New Date(2007, 8, 31), 2006, 365, 365, 22, 11, congelados, descongelados, 0, "2006/2007", "Escola A", 365, False)
        Assert.Equal(182.5, r1.Item1)
        Assert.Equal(365, r1.Item2._DecorridoCalculado)
        Assert.Equal(0.0, r1.Item3)
        ' A year inside the second list with a full timetable: all 366 days go to Item3, none to
        ' Item1.
        Dim r2 = ts.GetValuesCongelamentoProgressao(New Date(2011, 9, 1), New Date(2012, 8, 31), 2011, 366, 366, 22, 22, congelados, descongelados, 0, "2011/2012", "Escola B", 366, False)
        Assert.Equal(0.0, r2.Item1)
        Assert.Equal(366.0, r2.Item3)
        ' 2008 is in neither list, so both values are 0.
        Dim r3 = ts.GetValuesCongelamentoProgressao(New Date(2008, 9, 1), New Date(2009, 8, 31), 2008, 365, 365, 22, 22, congelados, descongelados, 0, "2008/2009", "Escola C", 365, False)
        Assert.Equal(0.0, r3.Item1 + r3.Item3)
    End Sub

End Class

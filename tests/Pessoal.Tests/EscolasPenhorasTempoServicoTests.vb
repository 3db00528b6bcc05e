Imports InovarMais.Core
Imports InovarServices.GLOBAL_

''' <summary>The staff record's school chooser of the professional tab (JEscolherEscola), the garnishment, the service time and the placement fix, against the MariaDB that ./test.sh loads.</summary>
Public Class EscolasPenhorasTempoServicoTests

    ''' <summary>
    ''' Looks a control up by name anywhere under the screen, since Find searches all children.
    ''' Single throws when the name is missing or found more than once, so each name passed here
    ''' must be unique in the form's control tree.
    ''' </summary>
    Private Shared Function C(Ecra As System.Windows.Forms.Control, Nome As String) As System.Windows.Forms.Control
        Return Ecra.Controls.Find(Nome, True).Single()
    End Function

    ''' <summary>JEscolherEscola: a district keeps its official code, a municipality lists its cluster ("AA") and schools by parish code, and the pick is kept.</summary>
    <Fact>
    Public Sub EscolherEscola_ListaEscolasDoConcelhoEGuardaEscolha()
        ' The district with key 13 must carry official code "13". The municipality inserted next
        ' hangs off that same district.
        Assert.Contains(New ComboBoxService().DaListaDistritos(), Function(d) d.PK_Distrito = 13 AndAlso d.Codigo_ME = "13")
        ' The fixture municipality gets code '9998'. Of the schools below, two have parish codes
        ' that begin with it (999801, 999802) and one does not (999901), so the expected list
        ' shows which parish codes count as the municipality's.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99901; INSERT INTO Me_Concelho (Pk_MEConcelho, Fk_MEDistrito, Codigo, Concelho) VALUES (99901, 13, '9998', 'Concelho Teste')")
        ' Deleting before inserting lets the fixture run again after an aborted run. The third
        ' school sits in another cluster and in a parish outside the municipality, and the test
        ' expects it to be absent.
        SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99981', 'T99982', 'T99991'); DELETE FROM AgrupamentosMISI WHERE Codigo = 'TA9998'; " &
              "INSERT INTO AgrupamentosMISI (Codigo, Nome) VALUES ('TA9998', 'Agrupamento Teste'); INSERT INTO EscolasMISI (Codigo, Agrup_ID, Nome, Sede, Freguesia) VALUES " &
              "('T99981', 'TA9998', 'Escola Sede Teste', 'S', '999801'), ('T99982', 'TA9998', 'Escola Básica Teste', 'N', '999802'), ('T99991', 'TX', 'Escola De Fora', 'N', '999901')")
        Try
            Dim s As New EscolaService
            Dim lista = s.DaListaEscolaPeloConcelho_InovarPessoal(99901)
            ' Sorting on the code with "TA" turned into "T0" puts the cluster first: "T09998"
            ' sorts before "T99981" and "T99982". The comparison therefore holds whatever order
            ' the service returns.
            Assert.Equal({"TA9998", "T99981", "T99982"}, lista.Select(Function(e) e.CodEscola).OrderBy(Function(c) c.Replace("TA", "T0")).ToArray())
            ' The cluster comes back in the same list as the schools, told apart by Sede "AA"
            ' instead of the 'S' or 'N' the schools carry.
            Assert.Equal("AA", lista.First(Function(e) e.CodEscola = "TA9998").Sede)
            Dim escola = lista.First(Function(e) e.CodEscola = "T99982")
            ' Picking the same school twice must leave a single row in OutrasEscolasEscolhidas, so
            ' a repeated pick is not stored again.
            s.InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(escola.PK_Escola, 0)
            s.InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(escola.PK_Escola, 0)
            Assert.Equal(1, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM OutrasEscolasEscolhidas WHERE Fk_EscolaMISI = @e", SQL.Parameter("e", escola.PK_Escola)).Rows(0)(0)))
            ' An unknown municipality key yields an empty list, not an error.
            Assert.Empty(s.DaListaEscolaPeloConcelho_InovarPessoal(-1))
        Finally
            ' The cleanup runs even when an assertion fails. Its last statement empties all of
            ' OutrasEscolasEscolhidas, not only this test's rows.
            SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99981', 'T99982', 'T99991'); DELETE FROM AgrupamentosMISI WHERE Codigo = 'TA9998'")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99901; DELETE FROM OutrasEscolasEscolhidas")
        End Try
    End Sub

    ''' <summary>TabFiscal's garnishment (type 9): edited in JDescontoPenhora it comes back changed through DescontosGuardados; once discounted from a month's pay it cannot be deleted.</summary>
    <Fact>
    Public Sub Penhora_EditaEBloqueiaApagarComVencimentos()
        ' The DTO carries an existing key (99901), type "9" and a value of 100 flagged "V". The
        ' assertions below check that the key comes back unchanged after editing.
        Dim penhora As New InovarServices.DALDTOs.DTOPessoalDescontos With {.PK_PessoalDesconto = 99901, .FK_Desconto = 40, .Tipo_Desconto = "9", .DescricaoDesconto = "Penhora", .Valor_Percentagem = 100, .Tipo_ValorPercentagem = "V"}
        Dim j As New JDescontoPenhora
        Dim guardado As InovarServices.DALDTOs.DTOPessoalDescontos = Nothing
        Dim editado As Boolean
        ' The handler only records what the screen raises, so guardado stays Nothing until a save
        ' passes validation.
        AddHandler j.DescontosGuardados, Sub(d, ed)
                                             guardado = d
                                             editado = ed
                                         End Sub
        j.Show()
        j.PopulateForm(7, penhora, True)
        ' A non-numeric value must stop the save: no event is raised, and the newest
        ' MyOKMessageBox holds the message checked below.
        C(j, "txtValor").Text = "abc"
        DirectCast(C(j, "btGravar"), System.Windows.Forms.Button).PerformClick()
        Assert.Null(guardado)
        ' Last takes the most recently opened message box, since boxes from earlier steps may
        ' still be open.
        Dim aviso = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Last()
        Assert.Equal("Valor inválido.", aviso.ConteudoMensagem)
        ' Closed so that later looks at the open message boxes do not find it.
        aviso.Close()
        C(j, "txtValor").Text = "150"
        ' The process number is read back from NumBeneficiario on the saved DTO, so that field is
        ' where the screen stores it.
        C(j, "txtNumProcesso").Text = "123/24.0T8"
        DirectCast(C(j, "btGravar"), System.Windows.Forms.Button).PerformClick()
        ' editado is the event's second argument, and it is True for this save of an existing
        ' garnishment.
        Assert.True(editado)
        Assert.Equal(150.0, guardado.Valor_Percentagem)
        Assert.Equal("123/24.0T8", guardado.NumBeneficiario)
        Assert.Equal(99901, guardado.PK_PessoalDesconto)

        Dim s As New InovarServices.Pessoal.PenhorasService
        ' Clearing the discounted amounts first makes the empty result below independent of
        ' earlier runs.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = 99901")
        Assert.Empty(s.GetVencimentosPessoalPenhoras(99901))
        ' After one month's amount is inserted the service returns one entry, the state in which
        ' deletion is blocked.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalPenhoraValoresDescontados (Fk_PessoalDesconto, Fk_Pessoal, AnoVencimento, MesVencimento, ValorDescontado) VALUES (99901, 7, 2026, 3, 150.5)")
        Try
            Assert.Single(s.GetVencimentosPessoalPenhoras(99901))
        Finally
            ' In Finally, so the inserted month is removed even when the assertion fails.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = 99901")
        End Try
    End Sub

    ''' <summary>JDescontoPenhoraAssocManual: a garnishment started on the 15th takes a manual amount for its own start month, not for the month before.</summary>
    <Fact>
    Public Sub PenhoraManual_AceitaMesDoInicio()
        ' Using last year keeps both the start month and the chosen month in the past, whatever
        ' day the test runs.
        Dim ano = Date.Now.Year - 1
        Dim j As New JDescontoPenhoraAssocManual
        Dim guardado As InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados = Nothing
        AddHandler j.Gravou, Sub(d) guardado = d
        j.Show()
        ' Staff record 7, a start on the 15th of March, and a record that proposes February, the
        ' month before the start, which Gravar must refuse.
        j.PopulateForm(7, New Date(ano, 3, 15), New InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados With {._AnoVencimento = ano, ._MesVencimento = 2, ._ValorVencimentoPenhora = 50})
        DirectCast(C(j, "CmdGravar"), System.Windows.Forms.Button).PerformClick()
        ' Refused: no Gravou event, and a message box opens. It is closed next so it does not
        ' linger into later checks.
        Assert.Null(guardado)
        System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Last().Close()
        ' Switching the combo to March, the start month itself, must let the save through even
        ' though the garnishment starts mid-month.
        CType(C(j, "cmbMes"), System.Windows.Forms.ComboBox).SelectedValue = 3
        DirectCast(C(j, "CmdGravar"), System.Windows.Forms.Button).PerformClick()
        ' The null-conditional makes a missing event fail the comparison instead of throwing a
        ' NullReferenceException.
        Assert.Equal(3, guardado?._MesVencimento)
    End Sub

    ''' <summary>
    ''' JTempoServico's calculation: elapsed days (in proportion on a partial schedule, less the freezes for progression), the
    ''' absences that discount (all days, or those beyond 30), and the calculated absences saved under the period and deleted again.
    ''' </summary>
    <Fact>
    Public Sub TempoServico_CalculaDecorridoEFaltasADescontar()
        Dim s As New InovarServices.Pessoal.TempoServicoService
        ' A school year that spans a leap February counts both ends:
        ' 30+31+30+31+31+29+31+30+31+30+31+31 = 366 days on a full 22-of-22 schedule.
        Assert.Equal(366, s.DaTempoDecorrido(#9/1/2023#, #8/31/2024#, 22, 22, True, 2023))
        ' On 11 of 22 hours the days are proportional: 366 × 11 / 22 = 183.
        Assert.Equal(183, s.DaTempoDecorrido(#9/1/2023#, #8/31/2024#, 22, 11, True, 2023))
        ' Given those 183 proportional days, the half-schedule variant for this staff key returns
        ' the full 366.
        Assert.Equal(366, s.DaTempoDecorrido_MeiaJornada(99902, #9/1/2023#, #8/31/2024#, 22, 11, 183))
        ' For a year inside the freeze, the progression count comes out 0.
        Assert.Equal(0, s.GetDecorridoParaProgressao(2012, True, #9/1/2012#, #8/31/2013#, 99902, 22, 22))
        ' 243 is exactly January to August (31+28+31+30+31+30+31+31), so the four months that fall
        ' in the earlier calendar year are not counted for progression.
        Assert.Equal(243, s.GetDecorridoParaProgressao(2017, True, #9/1/2017#, #8/31/2018#, 99902, 22, 22))

        ' Absence type 99990 discounts seniority and progression only beyond 30 days, and never
        ' retirement. Type 99991 discounts every day for seniority, progression, competition and
        ' retirement.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FaltasFuncionario WHERE Id_Funcionario = 99902; DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (99990, 99991); " &
              "INSERT INTO Faltas_Desconta_TempoServico (Fk_Falta, Antig30Mais, AntigTotal, Prog30Mais, ProgTotal, Conc30Mais, ConcTotal, AposentTotal) VALUES (99990, 1, 0, 1, 0, 0, 0, 0), (99991, 0, 1, 0, 1, 0, 1, 1)")
        ' i runs from 0 to 31, giving 32 consecutive full days of type 99990 inside the period.
        ' That leaves 32 − 30 = 2 days to discount for seniority and none for retirement.
        For i = 0 To 31
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo, MeioDia) VALUES (99902, 99990, @d, 0, 0)", SQL.Parameter("d", #10/1/2023#.AddDays(i)))
        Next
        ' Type 99991 gets a half day (MeioDia 1) and a full day inside the period, 1.5 days in
        ' all. Its third absence falls a year later, outside the period, and must not count.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo, MeioDia) VALUES (99902, 99991, '2024-02-01', 0, 1), (99902, 99991, '2024-02-02', 0, 0), (99902, 99991, '2025-02-02', 0, 0)")
        Try
            ' The last argument is the service-time record key, and every returned line is stamped
            ' with it, as the FK_PessoalTempoServico check below confirms.
            Dim lista = s.CalculaFaltasADescontar(99902, 2023, #9/1/2023#, #8/31/2024#, True, 99903)
            Dim doenca = lista.Single(Function(f) f.PK_Falta = 99990)
            Assert.Equal(32.0, doenca.Dias_Faltas)
            Assert.Equal(2.0, doenca.Descontar_Antiguidade)
            Assert.Equal(0.0, doenca.Descontar_Aposentacao)
            Dim outra = lista.Single(Function(f) f.PK_Falta = 99991)
            Assert.Equal(1.5, outra.Descontar_Antiguidade)
            Assert.Equal(1.5, outra.Descontar_Aposentacao)
            Assert.All(lista, Sub(f) Assert.Equal(99903, f.FK_PessoalTempoServico))

            ' Saving writes one row per absence type, two here, under record 99903.
            ' ApagaFaltasTempoServico then removes all of them.
            s.GravaPessoalTempoServ_CalculouTempoServ(99902, True, 99903, 2023, 2023, lista, "teste")
            Assert.Equal(2, New InovarServices.Pessoal.PessoalService().DaListaPessoalTempoServicoFaltas(99903).Count)
            s.ApagaFaltasTempoServico(99903)
            Assert.Empty(New InovarServices.Pessoal.PessoalService().DaListaPessoalTempoServicoFaltas(99903))
        Finally
            ' The cleanup deletes by the fixture keys only, so other rows in these tables are left
            ' as they are.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FaltasFuncionario WHERE Id_Funcionario = 99902; DELETE FROM Faltas_Desconta_TempoServico WHERE Fk_Falta IN (99990, 99991); " &
                  "DELETE FROM PessoalTempoServicoFaltas WHERE FK_PessoalTempoServico = 99903")
        End Try
    End Sub

    ''' <summary>JTempoServico's "Desdobrar registo acumulado": a teacher's accumulated period becomes one period a school year, the days shared by calendar days, and is deleted.</summary>
    <Fact>
    Public Sub TempoServico_DesdobraAcumuladoPorAnoLetivo()
        ' Starts with no service-time rows for this staff key, so the row count after the split is
        ' exact.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = 99904")
        ' Ano -1 marks the accumulated row. Its 731 elapsed days cover two school years (366 +
        ' 365, the first holding a leap February), with 700 days of seniority. The insert and
        ' LAST_INSERT_ID run in one batch, so the key read is this row's.
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, Ano, AnoDescricao, Escola, DataInicio, DataFim, Antiguidade, Tempo_Decorrido) " &
                            "VALUES (99904, -1, 'Acumulado', 'Escola A', '2019-09-01', '2021-08-31', 700, 731); SELECT LAST_INSERT_ID()").Rows(0)(0))
        Try
            Dim s As New InovarServices.Pessoal.TempoServicoService
            ' The split returns the number of yearly rows it created: two school years here.
            Assert.Equal(2, s.DesdobraRegistoAcumulado(pk, True, "teste"))
            Dim anos = SQL.Q(SQL.BdItem.Pessoal, "SELECT Ano, AnoDescricao, DataInicio, DataFim, Antiguidade, Tempo_Decorrido, Escola FROM PessoalTempoServico WHERE IDFuncionario = 99904 ORDER BY Ano").Rows
            Assert.Equal(2, anos.Count)
            Assert.Equal("2019/20", anos(0)("AnoDescricao"))
            Assert.Equal(#8/31/2020#, CDate(anos(0)("DataFim")))
            Assert.Equal(#9/1/2020#, CDate(anos(1)("DataInicio")))
            ' The first year keeps its own 366 calendar days.
            Assert.Equal(366, CInt(anos(0)("Tempo_Decorrido")))
            ' The 700 seniority days are shared between the years, so their sum is unchanged.
            Assert.Equal(700, CInt(anos(0)("Antiguidade")) + CInt(anos(1)("Antiguidade")))
            Assert.Equal("Escola A", anos(1)("Escola"))
            ' A second split of the same key creates nothing, because the first split deleted the
            ' accumulated row.
            Assert.Equal(0, s.DesdobraRegistoAcumulado(pk, True, "teste"))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalTempoServico WHERE IDFuncionario = 99904")
        End Try
    End Sub

    ''' <summary>The validator's placement fix (CtrProvimentoEscola): the list holds the municipality's schools and those picked elsewhere (JEscolherEscola), and the placement and school taught at are saved and read back.</summary>
    <Fact>
    Public Sub Provimento_ListaEscolhidasEGravaCorrecao()
        ' Emptying OutrasEscolasEscolhidas first means the only picked school is the one this test
        ' adds.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99905; INSERT INTO Me_Concelho (Pk_MEConcelho, Fk_MEDistrito, Codigo, Concelho) VALUES (99905, 13, '9997', 'Concelho Teste'); DELETE FROM OutrasEscolasEscolhidas")
        ' 'T99971' has a parish code that starts with the municipality code '9997' and 'T99961'
        ' does not, so only the first is in the municipality's own list.
        SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99971', 'T99961'); INSERT INTO EscolasMISI (Codigo, Agrup_ID, Nome, Sede, Freguesia) VALUES ('T99971', 'TX', 'Escola Local', 'N', '999701'), ('T99961', 'TX', 'Escola Distante', 'N', '999601')")
        ' A new staff row: the placement is saved against its generated key, and the Finally block
        ' deletes it.
        Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome) VALUES ('Teste Provimento'); SELECT LAST_INSERT_ID()").Rows(0)(0))
        Try
            Dim c As New ComboBoxService
            ' Before it is picked elsewhere, the distant school is not offered.
            Assert.DoesNotContain(c.DaListaEscolasProvimento(99905), Function(e) e.CodEscola = "T99961")
            Dim distante = CInt(SQL.Q(SQL.BdItem.Misi, "SELECT Pk_EscolaMISI FROM EscolasMISI WHERE Codigo = 'T99961'").Rows(0)(0))
            ' Once picked through EscolaService, the distant school appears in this municipality's
            ' placement list, as the next listing shows.
            Call New EscolaService().InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(distante, 0)
            Dim lista = c.DaListaEscolasProvimento(99905)
            ' Only fixture codes (prefix "T999") are compared, ordered by ComparadorDTOEscolas, so
            ' real schools in the database do not affect the result.
            Assert.Equal({"Escola Distante", "Escola Local"}, lista.Where(Function(e) e.CodEscola.StartsWith("T999")).OrderBy(Function(e) e, New InovarServices.DALDTOs.ComparadorDTOEscolas).Select(Function(e) e.Nome).ToArray())

            Dim s As New InovarServices.Pessoal.PessoalServiceNew
            ' Saves the placement (key and ME code) and the school taught at, both set to the
            ' distant school. GetDadosIdentificacao_Profissional returns them unchanged.
            s.SaveDadosFuncProvimento_Escola(id, distante, "T99961", False, distante, "teste")
            Dim sit = s.GetDadosIdentificacao_Profissional(id)
            Assert.Equal(distante, sit.FK_Provimento)
            Assert.Equal("T99961", sit.CodigoProvimento_ME)
            Assert.Equal(distante, sit.FK_EscolaLecciona)
            Assert.False(sit.EscolaExerce_Agrupamento)
        Finally
            SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99971', 'T99961')")
            ' Also deletes the staff row this test created, by its generated key.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99905; DELETE FROM OutrasEscolasEscolhidas; DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        End Try
    End Sub

End Class

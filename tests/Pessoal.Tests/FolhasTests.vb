Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

''' <summary>Vencimentos » Folhas and the multi-currency bank file, from two staff's saved salaries, through the services MenuFolhas and MenuBancoAngola call.</summary>
Public Class FolhasTests

    ''' <summary>
    ''' Escola is the school key that every fixture row from Prepara carries, and P1 and P2 are the
    ''' keys of its two staff. Tests that need the signed-in school first build the rows under
    ''' Escola, then move them to that school with an UPDATE filtered on FK_Escola = Escola.
    ''' </summary>
    Private Const Escola As Integer = 95801, P1 As Integer = 958001, P2 As Integer = 958002

    ''' <summary>
    ''' Resets and refills the fixture for school Escola in month 3. P1 has a regular IBAN, SWIFT
    ''' code and tax number. P2 has only the multi-currency account columns. There is a rate of 900
    ''' for the month. P1's FF 111 salary is on activity 190 (1000 gross, 200 deducted, 800 net).
    ''' P2's is on activity 191 (500, 100, 400). Each salary gets one allowance on the TSTFOLHA
    ''' rubric, equal to its gross. The return value is that rubric's key.
    ''' </summary>
    Private Shared Function Prepara() As Integer
        ' The deletes run child rows first (rubric lines before sheets, bank lines before files,
        ' allowances before salaries), so no row is left pointing at a deleted parent. The last
        ' INSERT cross-joins the school's salaries with the test rubric, which gives exactly one
        ' allowance per salary, because only this batch's two salaries remain under Escola.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos IN (SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e);" &
            "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e;" &
            "DELETE FROM LinhaFicheiroBanco WHERE FK_FicheiroBanco IN (SELECT PK_FicheiroBanco FROM FicheiroBanco WHERE FK_Escola = @e); DELETE FROM FicheiroBanco WHERE FK_Escola = @e;" &
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e);" &
            "DELETE FROM Vencimentos WHERE FK_Escola = @e; DELETE FROM VencimentosTaxaCambio WHERE Fk_Escola = @e;" &
            "DELETE FROM Pessoal WHERE PK_Pessoal IN (@p1, @p2); DELETE FROM TabelaRubrica WHERE CodigoInterno = 'TSTFOLHA';" &
            "INSERT INTO TabelaRubrica (ClassificacaoEconomica, Designacao, CodigoInterno, Docente) VALUES ('01.01.03', 'Remuneração base', 'TSTFOLHA', 1);" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, IBAN, Codigo_SWIFT, NumContribuinte) VALUES (@p1, 'Ana Folha', 95801, 'PT50000000000000000000001', 'CGDIPTPL', '123456789');" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, _IBANMultiMoeda, _BICSWIFTMultiMoeda) VALUES (@p2, 'Rui Folha', 95802, 'AO06000000000000000000002', 'BAIAAOLU');" &
            "INSERT INTO VencimentosTaxaCambio (Fk_Escola, Ano, Mes, Taxa) VALUES (@e, 2026, 3, 900);" &
            "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p1, 2026, 3, 111, 190, 1, 1000, 200, 800, NOW());" &
            "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p2, 2026, 3, 111, 191, 1, 500, 100, 400, NOW());" &
            "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT v.PK_Vencimento, r.Pk_TabelaRubrica, v.TotalAbonos FROM Vencimentos v, TabelaRubrica r WHERE v.FK_Escola = @e AND r.CodigoInterno = 'TSTFOLHA'",
            SQL.Parameter("e", Escola), SQL.Parameter("p1", P1), SQL.Parameter("p2", P2))
        ' Rows(0) relies on the batch deleting every TSTFOLHA rubric before inserting one, so the
        ' lookup finds exactly one row.
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE CodigoInterno = 'TSTFOLHA'").Rows(0)(0))
    End Function

    ''' <summary>The month's sheet comes from the saved salaries (each rubric under its activity), is saved and read back; once paid it can't be recalculated.</summary>
    <Fact>
    Public Sub FolhaVencimentos_CalculaGravaPaga()
        ' The rubric key is kept so the sheet's rubric line can be matched to the allowances built
        ' in Prepara.
        Dim rubrica = Prepara()
        Dim s As New UtilVencimentosFolhas
        ' Nothing is saved yet for the month, so the sheet is built from the salaries, and a key
        ' of 0 marks it as unsaved.
        Dim F = s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "")
        Assert.Equal(0, F.PK_FolhaVencimentos)
        ' Both salaries have FK_Vinculo 1, so they fall into one description line worth 1000 + 500
        ' = 1500. Its single rubric keeps the amounts apart by activity: 1000 under 190 (P1) and
        ' 500 under 191 (P2).
        Dim d = Assert.Single(F.FolhaVenc_Descricao)
        Assert.Equal(1, d.FK_Vinculo)
        Assert.Equal(1500.0, d.Valor_Folha)
        Dim r = Assert.Single(d.FolhaVencDescr_Rubricas)
        Assert.Equal(rubrica, r.FK_Rubrica)
        Assert.Equal(1000.0, r.Activ190_Valor)
        Assert.Equal(500.0, r.Activ191_Valor)

        ' After saving, the same read returns a non-zero key, so the values below come from the
        ' saved rows rather than a fresh calculation.
        s.GravaFolhaVencimentos(Escola, 2026, 3, 111, F, "127.0.0.1")
        Dim lida = s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "")
        Assert.NotEqual(0, lida.PK_FolhaVencimentos)
        Assert.Equal(1500.0, Assert.Single(lida.FolhaVenc_Descricao).Valor_Folha)
        Assert.Equal(500.0, Assert.Single(lida.FolhaVenc_Descricao(0).FolhaVencDescr_Rubricas).Activ191_Valor)
        ' An empty list means nothing blocks recalculation. The same call returns one entry once
        ' the description line is paid.
        Assert.Empty(s.CheckPodeRecalcularFolhasVencimentos(Escola, 2026, 3, 111))
        Assert.Equal(111, s.GetUltimaFFGravadaFolhasVenc(Escola, 2026, 3))

        ' Payment is recorded on the description line's key. CheckFolhaVencimentosEstaPaga turns
        ' from False to True across the ActualizaRegistoFolhaVencimentosDescricao call, which
        ' takes that key, a number and a date.
        Dim pk = lida.FolhaVenc_Descricao(0).PK_FolhaVencDescricao
        Assert.False(New ContabilidadeService().CheckFolhaVencimentosEstaPaga(pk))
        s.ActualizaRegistoFolhaVencimentosDescricao(pk, 7, "31-03-2026", "admin", "127.0.0.1")
        Assert.True(New ContabilidadeService().CheckFolhaVencimentosEstaPaga(pk))
        Assert.Single(s.CheckPodeRecalcularFolhasVencimentos(Escola, 2026, 3, 111))

        ' Removing the rubric leaves the sheet worth nothing.
        s.ApagaRubricaDaFolhaVencimentos(pk, pk, lida.FolhaVenc_Descricao(0).FolhaVencDescr_Rubricas(0).PK_FolhaVencDescrRubricas, "admin")
        ' The sheet is read again after the delete, so the value reflects the saved rubric lines
        ' and not the object read before.
        Assert.Equal(0.0, s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "").FolhaVenc_Descricao(0).Valor_Folha)
    End Sub

    ''' <summary>The bank file pays a worker with an account in the school's currency there, at the month's rate, the other in EURO; once generated it is saved, and a changed salary shows against it.</summary>
    <Fact>
    Public Sub FicheiroBancoMultiMoeda_PorMoeda()
        ' The bank file is read for school Escola in month 3, with AKZ passed as the school's
        ' currency.
        Prepara()
        Dim s As New BancoAngolaService
        ' With the first flag False and no file saved yet, the key is 0 and the lines come from
        ' the salaries' net amounts.
        Dim F = s.GetFicheiroBanco(Escola, 2026, 3, False, "AKZ", "127.0.0.1")
        Assert.Equal(0, F._PKFicheiroBanco)
        Dim ana = F._ListaVencimentos.Single(Function(x) x._FKPessoal = P1)
        Dim rui = F._ListaVencimentos.Single(Function(x) x._FKPessoal = P2)
        ' P1 has a regular IBAN, so its line is in EURO at its 800 net. P2 has only a
        ' multi-currency account, so its line is in AKZ at 400 × 900 = 360000, using the month's
        ' rate from Prepara.
        Assert.Equal(("EURO", 800.0, "PT50000000000000000000001", "123456789"), (ana._Moeda, ana._ValorReceber, ana._IBANFuncionario, ana._NIFFuncionario))
        Assert.Equal(("AKZ", 360000.0, "AO06000000000000000000002"), (rui._Moeda, rui._ValorReceber, rui._IBANFuncionario))

        ' Saving the generation record stores the lines with their amounts at this moment. The
        ' UPDATE after it changes P1's net straight in the database, so the saved line and the
        ' salary now differ.
        s.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", F, "admin")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET TotalReceber = 900 WHERE FK_Pessoal = @p", SQL.Parameter("p", P1))
        ' Reading with the flag True returns the saved file (non-zero key). P1's line keeps the
        ' stored 800 as _ValorReceber, and the salary's current 900 appears as _ValorReceberAtual.
        Dim lido = s.GetFicheiroBanco(Escola, 2026, 3, True, "AKZ", "127.0.0.1")
        Assert.NotEqual(0, lido._PKFicheiroBanco)
        Dim ana2 = lido._ListaVencimentos.Single(Function(x) x._FKPessoal = P1)
        Assert.Equal((800.0, 900.0), (ana2._ValorReceber, ana2._ValorReceberAtual))
        ' Deleting P1's saved line leaves only P2's line in the saved file.
        s.DeleteLinhaFicheiroBanco(ana2._PKLinhaFicheiro, "admin")
        Assert.Single(s.GetFicheiroBanco(Escola, 2026, 3, True, "AKZ", "127.0.0.1")._ListaVencimentos)
    End Sub


    ''' <summary>
    ''' AnoS is the year that every session-based test below works in. It is kept apart from
    ''' Prepara's year, and those tests move the fixture salaries into it.
    ''' </summary>
    Private Const AnoS As Integer = 2089

    ''' <summary>A session as the start gives it (the signed-in school), with none of the year's salaries and sheets of that school.</summary>
    Private Shared Function Sessao() As Integer
        ' The context, with its session and user name, is set before the profile and global
        ' variables load, and IDDaEscola is read only after both. This gives the school that the
        ' screens see.
        System.Web.HttpContext.Current = Global.Pessoal.Programa.CriaContexto()
        System.Web.HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Global.Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Global.Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        Global.Pessoal.UserHelper.TipoUtilizadorProgramaInovar = True
        Dim e = Global.Pessoal.UserHelper.IDDaEscola
        ' Clears the session school's sheets for AnoS, plus the fixed year that
        ' ReposicaoSetembro2014_FolhasPorEntidade writes in. It also clears the AnoS salaries with
        ' their deductions and allowances. Children go first, as in Prepara.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos IN (SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano IN (@a, 2014));" &
              "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano IN (@a, 2014); DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a);" &
              "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a); DELETE FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS))
        Return e
    End Function

    ''' <summary>
    ''' The screens' controls are reached as instance properties, public or not. If the name is
    ''' wrong, GetProperty gives Nothing and the call throws. DirectCast throws if the property
    ''' holds another type.
    ''' </summary>
    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(ecra), T)
    End Function

    ''' <summary>
    ''' Raises the control's Click handlers by invoking the protected Control.OnClick through
    ''' reflection on the control Campo returns. It works for buttons and menu items alike.
    ''' </summary>
    Private Shared Sub Clica(ecra As Object, nome As String)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    ''' <summary>Answers "Sim" to the last question the program asked.</summary>
    Private Shared Sub Sim()
        ' Must follow right after the action that asks. Last takes the newest yes/no box, and it
        ' throws if none is open.
        Clica(System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.MyYesOrNoMessageBox)().Last(), "btSim")
    End Sub

    Private Shared Function Valor(sql_ As String, e As Integer) As Double
        Return CDbl(SQL.Q(SQL.BdItem.Pessoal, sql_, SQL.Parameter("e", e), SQL.Parameter("a", AnoS)).Rows(0)(0))
    End Function

    ''' <summary>Vencimentos » Folhas on the year's month (made the active one), FF 111.</summary>
    Private Shared Function AbreFolhas(e As Integer, Mes As Integer, Optional FF As Integer = 111) As Global.Pessoal.MenuFolhas
        ' The month is saved as active before PopulateForm, so the screen opens on it. The combos
        ' are set only after PopulateForm has filled them; before that there is no value for
        ' SelectedValue to select.
        Call New UtilVencimentosService().GravaMesActivoVencimento(e, AnoS, Mes)
        Dim m As New Global.Pessoal.MenuFolhas
        m.PopulateForm()
        Campo(Of System.Windows.Forms.ComboBox)(m, "cmbAno").SelectedValue = AnoS
        Campo(Of System.Windows.Forms.ComboBox)(m, "cmbMes").SelectedValue = Mes
        Campo(Of System.Windows.Forms.ComboBox)(m, "cmbFF").SelectedValue = FF
        Return m
    End Function

    ''' <summary>A month with no salaries has no sheets: "+" opens the sheet's number dialog, the new sheet is listed and Gravar saves it as one added by hand.</summary>
    <Fact>
    Public Sub NovaFolha_MesSemFolhas()
        ' Sessao removed the year's salaries, so month 4 yields no sheet lines and the grid starts
        ' empty.
        Dim e = Sessao()
        Dim m = AbreFolhas(e, 4)
        Dim folhas = Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoFolhas")
        Assert.Equal(0, folhas.Rows.Count)
        ' JFolhaVencimento's Gravar only adds the sheet to the menu's grid (count 1). The database
        ' row is written by the menu's own btGravar.
        Clica(m, "btNovaFolha")
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JFolhaVencimento)().Last()
        Campo(Of System.Windows.Forms.Control)(j, "txtNumeroFolha").Text = "3"
        Clica(j, "BtGravar")
        Assert.Equal(1, folhas.Rows.Count)
        Clica(m, "btGravar")
        ' Single requires exactly one saved row for month 4 and FF 111. It has sheet number 3 and
        ' RegistoManual set.
        Dim r = SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroFolha, RegistoManual FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = 4 AND FonteFinanciamento = 111", SQL.Parameter("e", e), SQL.Parameter("a", AnoS))
        Assert.Equal((3, True), (CInt(r.Rows.Cast(Of DataRow).Single()(0)), CBool(r.Rows(0)(1))))
    End Sub

    ''' <summary>Prepara's two salaries in the signed-in school's month: Ana's with a CGA deduction (employer's share 230.00), Rui's with a social security one (118.75).</summary>
    Private Shared Sub ComDescontosEntidade(e As Integer, Mes As Integer)
        ' Prepara builds the salaries under Escola, and the UPDATE moves them to the session
        ' school, AnoS and the given month. The deductions are removed by name before they are
        ' inserted, so each join finds one. The worked amounts use the rates: P1 pays 11 % of 1000
        ' = 110 with an employer share of 23 % = 230; P2 pays 11 % of 500 = 55 with 23.75 % =
        ' 118.75.
        Prepara()
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FK_Escola = @e, Ano = @a, Mes = @m WHERE FK_Escola = @x; DELETE FROM Descontos WHERE Desconto IN ('TSTCGA', 'TSTSS');" &
              "INSERT INTO Descontos (Desconto, Tipo, Taxa, TaxaEntidade) VALUES ('TSTCGA', 4, 11, 23), ('TSTSS', 12, 11, 23.75);" &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor, ValorEntidade) SELECT v.PK_Vencimento, d.PK_Desconto, 110, 230 FROM Vencimentos v, Descontos d WHERE v.FK_Pessoal = @p1 AND v.Ano = @a AND d.Desconto = 'TSTCGA';" &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor, ValorEntidade) SELECT v.PK_Vencimento, d.PK_Desconto, 55, 118.75 FROM Vencimentos v, Descontos d WHERE v.FK_Pessoal = @p2 AND v.Ano = @a AND d.Desconto = 'TSTSS'",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("m", Mes), SQL.Parameter("x", Escola), SQL.Parameter("p1", P1), SQL.Parameter("p2", P2))
    End Sub

    ''' <summary>Two salaries of FF 111 (a CGA and an SS worker) are offered to FF 123 with their employer's share; moving the SS one there
    ''' joins it to the salary the worker has in 123 already and recalculates FF 111's saved sheets without it (its sheet 1000.00, the CGA employer's 230.00, no SS employer's; 123's
    ''' sheets take the salary's 520.00 and its employer's 118.75).</summary>
    <Fact>
    Public Sub MudarFF_VencimentoPassaParaOutraFonte()
        Dim e = Sessao()
        ComDescontosEntidade(e, 5)
        ' Gives P2 a second salary of 20 in FF 123. LAST_INSERT_ID() returns the key of the salary
        ' just inserted in the same batch, so the allowance attaches to it.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p2, @a, 5, 123, 191, 1, 20, 0, 20, NOW());" &
              "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT LAST_INSERT_ID(), Pk_TabelaRubrica, 20 FROM TabelaRubrica WHERE CodigoInterno = 'TSTFOLHA'",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("p2", P2))
        Dim s As New UtilVencimentosFolhas
        ' FF 111's sheets are saved before the move, so the move has saved sheets to recalculate.
        s.GravaFolhaVencimentos(e, AnoS, 5, 111, s.DaDadosFolhaVencimentos(e, AnoS, 5, 111, True, False, False, True, ""), "127.0.0.1")

        ' The menu opens on FF 123, so Mudar FF offers the salaries of the other source: the two
        ' in FF 111.
        Dim m = AbreFolhas(e, 5, 123)
        Campo(Of Gizmox.WebGUI.Forms.MenuItem)(m, "MenuItemMudarFF").PerformClick()
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JRelFuncMudarFF)().Last()
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(j, "DGFuncionarios")
        Assert.Equal(2, g.Rows.Count)
        ' Ordered by process number, P1's line (Numproc 95801) comes first and P2's second.
        Dim l = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(x) DirectCast(x.Tag, DTOVencimentosMudaFF)).OrderBy(Function(x) x._Processo).ToList()
        Assert.Equal((111, "CGA", 1000.0, 230.0), (l(0)._FF, l(0)._TipoEntidadePatronal, l(0)._ValorIliquido, l(0)._ValorEntidadePatronal))
        Assert.Equal(("SS", 118.75), (l(1)._TipoEntidadePatronal, l(1)._ValorEntidadePatronal))
        Dim mudou = False
        ' The flag records the dialog's MudouFF event. Only P2's row is marked in the imputation
        ' column before Gravar and the confirmation.
        AddHandler j.MudouFF, Sub() mudou = True
        g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(x) x.Tag Is l(1)).Cells(Campo(Of System.Windows.Forms.DataGridViewColumn)(j, "dgtChkImputar").Index).Value = True
        Clica(j, "btGravar")
        Sim()
        ' The event may arrive after Gravar returns. Messages are pumped until it is raised, for
        ' at most 20 seconds, and Assert.True fails if it never comes.
        Dim fim = Now.AddSeconds(20)
        While Not mudou AndAlso Now < fim
            System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Assert.True(mudou)
        ' P2's FF 111 salary is joined to the FF 123 one: 500 + 20 = 520 in allowances, with a
        ' single salary left for P2 in the year.
        Assert.Equal(520.0, Valor("SELECT SUM(TotalAbonos) FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a AND FK_Pessoal = " & P2 & " AND FonteFinanciamento = 123", e))
        Assert.Equal(1.0, Valor("SELECT COUNT(*) FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a AND FK_Pessoal = " & P2, e))
        ' FF 111's saved sheets now hold P1's 1000 plus the CGA employer's 230 = 1230, with no SS
        ' employer's sheet. FF 123's gross is 520 + 118.75 = 638.75.
        Assert.Equal(1230.0, Valor("SELECT SUM(ValorIliquido) FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = 5 AND FonteFinanciamento = 111", e))
        Assert.Equal(638.75, s.DaDadosFolhaVencimentos(e, AnoS, 5, 123, True, False, False, True, "").Valor_Iliquido)
        ' Only P1's FF 111 salary is still offered for a move to FF 123.
        Assert.Single(New UtilVencimentoFolhasNew().GetVencimentosParaMudarFF(AnoS, 5, 123))
        Assert.Equal(520.0, CDbl(Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoFolhas").Rows(0).Cells(2).Value))
    End Sub

    ''' <summary>Gravar (G) of MenuFolhas saves the month's sheet with its salaries' deductions and net, and the saved sheet shows them.</summary>
    <Fact>
    Public Sub GravarFolha_ComDescontos()
        Dim e = Sessao()
        Prepara()
        ' The fixture salaries are moved to month 12 of the session school, with no employer
        ' deductions added.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FK_Escola = @e, Ano = @a, Mes = 12 WHERE FK_Escola = @x", SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("x", Escola))
        Dim m = AbreFolhas(e, 12)
        Clica(m, "btGravar")
        ' The sheet's deductions are 200 + 100 = 300, and its net is 1500 − 300 = 1200. The grid's
        ' cells 2, 3 and 4 show gross, deductions and net.
        Assert.Equal(300.0, Valor("SELECT TotalDescontos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = 12", e))
        Assert.Equal(1200.0, Valor("SELECT ValorLiquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = 12", e))
        Dim linha = Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoFolhas").Rows(0)
        Assert.Equal((1500.0, 300.0, 1200.0), (CDbl(linha.Cells(2).Value), CDbl(linha.Cells(3).Value), CDbl(linha.Cells(4).Value)))
    End Sub

    ''' <summary>Gravar of MenuFolhas makes FF 111's employer's CGA and SS sheets from the salaries' employer's share: the SS tab's employer total reads it, and the
    ''' SS and CGA "Folha de vencimentos e Guia" show it beside the file's lines (equal for CGA); Gravar there puts the SS difference into the sheet.</summary>
    <Fact>
    Public Sub GravarFolha_FolhasEntidadePatronal()
        Dim e = Sessao()
        ComDescontosEntidade(e, 1)
        ' Saving month 1 builds FF 111's employer sheets from the salaries' employer shares (230
        ' CGA, 118.75 SS). The SS total reads 118.75.
        Clica(AbreFolhas(e, 1), "btGravar")
        Dim s As New UtilVencimentosFolhas
        Assert.Equal(118.75, s.GetTotalFolhaVencimentosSS(e, AnoS, 1, 111, True))
        For Each cga In {True, False}
            Dim j As New Global.Pessoal.JFolhaVencimentosGuia
            ' Each pass feeds the guide one CGA line with a 230 contribution and one SS line of
            ' 600 pay at a 23.75 employer rate, which works out to 600 × 23.75 % = 142.50.
            j.Populate(AnoS, 1, cga, {New InovarServices.DALDTOs.DTOLinhaFicheiroCGA With {.Contribuicao_Final = 230}}.ToList(), {New InovarServices.DALDTOs.DTOLinhaFicheiroSS With {.Remuneracao_Final = 600, .Taxa_Entidade = 23.75}}.ToList())
            Dim linha = Campo(Of System.Windows.Forms.DataGridView)(j, "DG").Rows(0)
            Dim celula = Function(c As String) CDbl(linha.Cells(Campo(Of System.Windows.Forms.DataGridViewColumn)(j, c).Index).Value)
            ' For CGA the sheet's 230 equals the file's 230, so the difference is 0. For SS the
            ' file's 142.50 − 118.75 = 23.75.
            Assert.Equal(If(cga, (230.0, 0.0), (118.75, 23.75)), (celula("dgtValorAtual111"), celula("dgtDiferenca")))
            Clica(j, "btGravar")
        Next
        ' Gravar on the SS guide adds the 23.75 difference, so the SS employer total becomes
        ' 118.75 + 23.75 = 142.5. The CGA pass adds nothing.
        Assert.Equal(142.5, s.GetTotalFolhaVencimentosSS(e, AnoS, 1, 111, True))
    End Sub

    ''' <summary>FF 123's employer's CGA sheet is worth 100.00 and 150.00 are asked: 50.00 of activity 190 leave FF 111's employer's sheet for it.
    ''' A removal larger than the activity's amount is refused.</summary>
    <Fact>
    Public Sub AjustarTotais_PassaValorDaFF111()
        Dim e = Sessao()
        ' Creates an employer CGA sheet for month 6 in FF 111 (300) and in FF 123 (100), each with
        ' one activity-190 rubric line of its amount. MAX(PK_FolhaVencimentos) attaches each line
        ' to the sheet just inserted.
        For Each par In {(111, 300), (123, 100)}
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido, TotalDescontos, ValorLiquido) VALUES (@e, @a, 6, @ff, 1, 'EntidadePatronal_CGA', @v, 0, @v);" &
                  "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ190_Valor) SELECT MAX(PK_FolhaVencimentos), 1, '01.03.05', @v FROM FolhasVencimentos WHERE Fk_Escola = @e",
                  SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("ff", par.Item1), SQL.Parameter("v", par.Item2))
        Next
        Dim m = AbreFolhas(e, 6, 123)
        Campo(Of Gizmox.WebGUI.Forms.MenuItem)(m, "MenuItemAjustarTotais").PerformClick()
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JAjustarTotaisMudaFF)().Last()
        ' The comma is replaced and the text parsed with the invariant culture, so the check does
        ' not depend on the thread's decimal separator. FF 123's sheet is worth 100.
        Assert.Equal(100.0, Double.Parse(Campo(Of System.Windows.Forms.Control)(j, "txtValorAtual").Text.Replace(",", "."), Globalization.CultureInfo.InvariantCulture))
        ' With a difference of 50, FF 123 is asked to reach 150. The same 50 must leave FF 111's
        ' activity 190.
        Campo(Of System.Windows.Forms.Control)(j, "txtDiferenca").Text = "50"
        Dim de = Campo(Of System.Windows.Forms.DataGridView)(j, "DGRubricasPorFolhaDe"), para = Campo(Of System.Windows.Forms.DataGridView)(j, "DGRubricasPorFolhaPara")
        Dim ativ = Campo(Of System.Windows.Forms.DataGridViewColumn)(j, "dgtCmbAtivRemover").Index, val = Campo(Of System.Windows.Forms.DataGridViewColumn)(j, "dgtValorRemover").Index
        ' Removing 350 from FF 111's activity 190 exceeds its 300, so the first Gravar is refused
        ' and FF 111's total stays at 300.
        de.Rows(1).Cells(ativ).Value = 190 : de.Rows(1).Cells(val).Value = "350"
        para.Rows(1).Cells(ativ).Value = 190 : para.Rows(1).Cells(val).Value = "50"
        Clica(j, "btGravar")
        Assert.Equal(300.0, Valor("SELECT SUM(ValorIliquido) FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND FonteFinanciamento = 111", e))
        System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.MyOKMessageBox)().Last().Close() ' the refusal read
        ' With 50 taken from FF 111 and 50 given to FF 123, FF 111's activity 190 becomes 300 − 50
        ' = 250 and FF 123's sheet 100 + 50 = 150, which the menu grid shows.
        de.Rows(1).Cells(val).Value = "50"
        Clica(j, "btGravar")
        Sim()
        Assert.Equal(250.0, Valor("SELECT Activ190_Valor FROM FolhasVencDescrRubricas r JOIN FolhasVencimentos f ON f.PK_FolhaVencimentos = r.FK_FolhaVencimentos WHERE f.Fk_Escola = @e AND f.Ano = @a AND f.FonteFinanciamento = 111", e))
        Assert.Equal(150.0, Valor("SELECT ValorIliquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND FonteFinanciamento = 123", e))
        Assert.Equal(150.0, CDbl(Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoFolhas").Rows(0).Cells(2).Value))
    End Sub

    ''' <summary>The refund of September 2014's employer's contributions makes one sheet added by hand in October 2014 per entity with an amount, once.</summary>
    <Fact>
    Public Sub ReposicaoSetembro2014_FolhasPorEntidade()
        Dim e = Sessao()
        ' The delete has no school filter, so no refund sheet exists for that month and the
        ' already-made check starts False for any school.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Ano = 2014 AND Mes = 10 AND Descricao LIKE 'Reposição Entidade Patronal%'")
        Assert.False(New AuxiliosService().CheckJaCriouFolhasReposicaoEntidadePatrSet2014())
        Dim j As New Global.Pessoal.JAuxReporEntidadePatronalSet2014
        j.PopulateForm()
        Campo(Of System.Windows.Forms.Control)(j, "txtEntidadeCGA").Text = "120"
        Campo(Of System.Windows.Forms.Control)(j, "txtEntidadeSS").Text = "80"
        Clica(j, "BtGravar")
        Sim()
        ' Ordered by sheet number, the CGA sheet (120) comes before the SS sheet (80), both marked
        ' manual. The amount is formatted with the invariant culture so the separator is always a
        ' point. The check then reports the refund as made.
        Dim r = SQL.Q(SQL.BdItem.Pessoal, "SELECT Descricao, ValorIliquido, RegistoManual FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2014 AND Mes = 10 ORDER BY NumeroFolha", SQL.Parameter("e", e))
        Assert.Equal({"Reposição Entidade Patronal CGA|120.00|True", "Reposição Entidade Patronal SS|80.00|True"},
                     r.Rows.Cast(Of DataRow).Select(Function(x) x(0) & "|" & CDec(x(1)).ToString(Globalization.CultureInfo.InvariantCulture) & "|" & CBool(x(2))).ToArray())
        Assert.True(New AuxiliosService().CheckJaCriouFolhasReposicaoEntidadePatrSet2014())
    End Sub

    ''' <summary>QUALATIA amounts of a sheet's rubric and activity (the cell chosen in MenuFolhas): two saved make the month's QUALATIA sheet, listed with the others;
    ''' one changed, one deleted, the sheet is worth what is left.</summary>
    <Fact>
    Public Sub QUALATIA_ValoresDaRubrica()
        Dim e = Sessao()
        ' Month 7 gets one FF 111 sheet worth 100, with its rubric line on activity 197. The MAX
        ' key ties the line to that sheet.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido) VALUES (@e, @a, 7, 111, 1, 'Docentes', 100);" &
              "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ197_Valor) SELECT MAX(PK_FolhaVencimentos), 1, '01.01.03', 100 FROM FolhasVencimentos WHERE Fk_Escola = @e",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS))
        Dim m = AbreFolhas(e, 7)
        Dim rub = Campo(Of System.Windows.Forms.DataGridView)(m, "DGRubricasPorFolha")
        ' The cell chosen in the rubric grid tells the QUALATIA dialog which rubric and activity
        ' (197) its amounts belong to, so it is set before the button.
        rub.CurrentCell = rub.Rows(0).Cells(Campo(Of System.Windows.Forms.DataGridViewColumn)(m, "dgtValor197").Index)
        Clica(m, "btQUALATIA")
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JAuxilioFolhasQUALATIARubrica)().Last()
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(j, "DGRubricasPorFolha")
        ' Two new rows with 40.5 and 60 are saved. The menu then lists the original sheet plus the
        ' QUALATIA sheet.
        Clica(j, "btNovaRubrica") : Clica(j, "btNovaRubrica")
        g.Rows(0).Cells(0).Value = 40.5 : g.Rows(1).Cells(0).Value = 60
        Clica(j, "BtGravar")
        Assert.Equal(2, Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoFolhas").Rows.Count)
        Dim s As New AuxiliosService
        Dim l = s.GetValoresVencQUALATIA(AnoS, 7, 111, 1, 197)
        Assert.Equal({40.5, 60.0}, l.Select(Function(x) x.Valor_Total).ToArray())
        ' Changing the first amount to 45 and deleting the second leaves one value of 45. Nothing
        ' is found for activity 190. The QUALATIA sheet is worth 45, down from 40.5 + 60 = 100.5.
        s.SaveFolhaQUALATIAValores(l(0).PK_FolhaVencDescrRubricas, AnoS, 7, 111, 197, 1, "01.01.03", 45)
        s.DeleteFolhaQUALATIAValor(l(1).PK_FolhaVencDescrRubricas)
        Assert.Equal(45.0, Assert.Single(s.GetValoresVencQUALATIA(AnoS, 7, 111, 1, 197)).Valor_Total)
        Assert.Empty(s.GetValoresVencQUALATIA(AnoS, 7, 111, 1, 190))
        Assert.Equal(45.0, Valor("SELECT ValorIliquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = 7 AND Descricao = 'QUALATIA'", e))
    End Sub

    ''' <summary>The month's check lists only the sheets' rubrics with a negative amount.</summary>
    <Fact>
    Public Sub Validacao_RubricasNegativasDasFolhas()
        Dim e = Sessao()
        ' Month 8 gets sheet 2, with one rubric line of 1000 on activity 190 and one of −100 on
        ' activity 191. The sheet's 900 is their sum.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido) VALUES (@e, @a, 8, 111, 2, 'Docentes', 900);" &
              "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ190_Valor, Activ191_Valor) SELECT MAX(PK_FolhaVencimentos), 1, 'POS', 1000, 0 FROM FolhasVencimentos WHERE Fk_Escola = @e;" &
              "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ190_Valor, Activ191_Valor) SELECT MAX(PK_FolhaVencimentos), 2, 'NEG', 0, -100 FROM FolhasVencimentos WHERE Fk_Escola = @e",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS))
        Dim t As New Global.Pessoal.TabValidacaoFolhasReqNegativo
        ' The check is run for the year and month directly. Only the line carrying the negative
        ' amount comes back.
        t.PopulateFormFolhas(AnoS, 8)
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(t, "DGRubricasPorFolha")
        Assert.Equal(1, g.Rows.Count)
        Assert.Equal(("2", "NEG"), (CStr(g.Rows(0).Cells(0).Value), CStr(g.Rows(0).Cells(1).Value)))
    End Sub

    ''' <summary>The signed-in school's two salaries of September (base pay 1000.00 and 500.00, rate 900) as a multi-currency month.</summary>
    Private Shared Function MesMultiMoeda() As Integer
        ' Sessao runs first to get the school, then Prepara builds the salaries under Escola. The
        ' school's currency is set to AKZ for the session. The UPDATE moves the salaries to month
        ' 9 and copies gross into VencimentoHorario, giving base pays of 1000 and 500. Earlier
        ' multi-currency processing for the year is cleared, and the rate is reset to 900.
        Dim e = Sessao()
        Prepara()
        Global.Pessoal.UserHelper.EscolaMultiMoedaSiglaMoeda = "AKZ"
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FK_Escola = @e, Ano = @a, Mes = 9, VencimentoHorario = TotalAbonos WHERE FK_Escola = @x;" &
              "DELETE FROM VencimentosMultiMoedaLinhas WHERE FK_MultiMoeda IN (SELECT PK_MultiMoeda FROM VencimentosMultiMoeda WHERE Fk_Escola = @e AND Ano = @a); DELETE FROM VencimentosMultiMoeda WHERE Fk_Escola = @e AND Ano = @a;" &
              "DELETE FROM VencimentosTaxaCambio WHERE Fk_Escola = @e AND Ano = @a; INSERT INTO VencimentosTaxaCambio (Fk_Escola, Ano, Mes, Taxa) VALUES (@e, @a, 9, 900)",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("x", Escola))
        Return e
    End Function

    ''' <summary>40 % of the first worker's base pay stays in euros and the rest goes at the rate to the other currency; the processing is saved and read back,
    ''' and once the salary's base pay changes the line shows the difference and can be dropped, to be worked out again.</summary>
    <Fact>
    Public Sub ProcessarMultiMoeda_ProporcaoGravada()
        Dim e = MesMultiMoeda()
        Dim j As New Global.Pessoal.JProcessarMultiMoeda
        j.PopulateForm(AnoS, 9, False)
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(j, "DGVencimentos")
        Dim col = Function(n As String) Campo(Of System.Windows.Forms.DataGridViewColumn)(j, n).Index
        Assert.Equal(2, g.Rows.Count)
        ' P1's row is set to 40 with the % type. Processing gives 40 % of 1000 = 400 in euros, and
        ' the other 600 × 900 = 540000 in the other currency.
        g.Rows(0).Cells(col("dgtValorReferencia")).Value = 40 : g.Rows(0).Cells(col("dgtcmbTipoReferencia")).Value = "%"
        Clica(j, "btProcessar") : Sim()
        Assert.Equal((400.0, 540000.0), (CDbl(g.Rows(0).Cells(col("dgtVencimentoEuro")).Value), CDbl(g.Rows(0).Cells(col("dgtVencimentoMT")).Value)))
        ' After saving, the log label shows the creation record.
        Clica(j, "BtGravar") : Sim()
        Assert.StartsWith("Criado em", Campo(Of System.Windows.Forms.Control)(j, "lblLog").Text)

        ' Raising P1's base pay after saving shows that the stored line keeps 40 %, 400, 540000
        ' and the old base of 1000, while the salary's current 1100 is read beside it.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET VencimentoHorario = 1100 WHERE FK_Escola = @e AND Ano = @a AND FK_Pessoal = @p", SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("p", P1))
        Dim s As New VencimentoMultiMoedaService
        Dim l = s.GetVencimentoMultiMoeda(e, AnoS, 9, True, "AKZ", "", False)._LinhasVencimento.Single(Function(x) x._Processo = 95801)
        Assert.Equal(("%", 40.0, 400.0, 540000.0, 1000.0, 1100.0), (l._ValorReferenciaTipo, l._ValorReferencia, l._ValorVencimentoEuro, l._ValorVencimentoOutraMoeda, l._VencimentoBase, l._VencimentoBaseAtual))
        Dim j2 As New Global.Pessoal.JProcessarMultiMoeda
        j2.PopulateForm(AnoS, 9, False)
        Dim g2 = Campo(Of System.Windows.Forms.DataGridView)(j2, "DGVencimentos")
        ' Row 0 is selected before deleting so that P1's processing is the one dropped. The reread
        ' line then takes the new base of 1100 and the V reference type.
        g2.CurrentCell = g2.Rows(0).Cells(1)
        Clica(j2, "btApagarRegisto") : Sim()
        l = s.GetVencimentoMultiMoeda(e, AnoS, 9, True, "AKZ", "", False)._LinhasVencimento.Single(Function(x) x._Processo = 95801)
        Assert.Equal((1100.0, "V"), (l._VencimentoBase, l._ValorReferenciaTipo))
    End Sub

    ''' <summary>The month's salaries as paid: the worker with an account in the school's currency at the rate in it, the other in euros; the list goes to Excel.</summary>
    <Fact>
    Public Sub PrimaveraAngola_VencimentosPorMoeda()
        MesMultiMoeda()
        Dim j As New Global.Pessoal.JPrimaveraAngola
        j.PopulateForm(AnoS, 9, False)
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(j, "DGVencimentos")
        ' Cell 5 is the amount and cell 6 the currency. P1 keeps its 800 net in EUR, and P2 gets
        ' 400 × 900 = 360000 in AKZ.
        Assert.Equal({"Ana Folha|800|EUR", "Rui Folha|360000|AKZ"}, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.Cells(1).Value & "|" & CDbl(r.Cells(5).Value) & "|" & r.Cells(6).Value).ToArray())
        ' The download folder comes from the PastaDownloads setting under the current directory.
        ' The old file is deleted first so that its existence proves this click wrote it.
        Dim xlsx = IO.Path.Combine(IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, Configuration.ConfigurationManager.AppSettings("PastaDownloads"))), "Vencimentos.xlsx")
        If IO.File.Exists(xlsx) Then IO.File.Delete(xlsx)
        Clica(j, "btExcel")
        Assert.True(IO.File.Exists(xlsx))
    End Sub

    ''' <summary>The sheets' notes button lists the year's notes of the payroll sheets, not those of the other tabs.</summary>
    <Fact>
    Public Sub NotasMensais_DasFolhas()
        Dim e = Sessao()
        ' The notes are written for the session's civil year, which the notes list reads, not for
        ' AnoS.
        Dim ano = Global.Pessoal.UserHelper.AnoCivilAtivoNaSessao
        ' The delete keeps reruns from piling up notes. Of the two notes, only the one whose Local
        ' is 'Folhas' should be listed by the sheets' button. Other notes are ignored through the
        ' TSTFOLHA prefix.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM NotasMensais WHERE Fk_Escola = @e AND Ano = @a AND Descricao LIKE 'TSTFOLHA%';" &
              "INSERT INTO NotasMensais (Fk_Escola, Ano, Nome, Local, Descricao, Montante, Mes, TipoNota) VALUES (@e, @a, 'Ana', 'Folhas', 'TSTFOLHA folha', 1, 1, 0), (@e, @a, 'Rui', 'SS', 'TSTFOLHA ss', 2, 1, 0)",
              SQL.Parameter("e", e), SQL.Parameter("a", ano))
        Clica(AbreFolhas(e, 4), "btNotasMensais")
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JListarNotasMensais)().Last(), "DGNotas")
        Dim notas = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).Where(Function(d) d.StartsWith("TSTFOLHA")).ToArray()
        Assert.Equal({"TSTFOLHA folha"}, notas)
    End Sub

    ''' <summary>A sheet rubric's amount added by hand for a worker of the month not yet listed (JRelFuncFolhas' new record): saved with the worker's salary, listed, changed and deleted.</summary>
    <Fact>
    Public Sub RubricaFolha_ValorManualDeFuncionario()
        Dim e = Sessao()
        Dim rubrica = Prepara()
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FK_Escola = @e, Ano = @a, Mes = 10 WHERE FK_Escola = @x", SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("x", Escola))
        Dim s As New UtilVencimentosFolhas
        ' The month-10 sheet is saved first, so its single rubric line has a key to attach extra
        ' values to.
        s.GravaFolhaVencimentos(e, AnoS, 10, 111, s.DaDadosFolhaVencimentos(e, AnoS, 10, 111, True, False, False, True, ""), "127.0.0.1")
        Dim pkRubr = s.DaDadosFolhaVencimentos(e, AnoS, 10, 111, True, False, False, True, "").FolhaVenc_Descricao(0).FolhaVencDescr_Rubricas(0).PK_FolhaVencDescrRubricas
        Dim j As New Global.Pessoal.JFuncionariosVenc
        Dim gravou = False
        AddHandler j.Gravou, Sub() gravou = True
        ' P1 is passed as already listed, so the dialog offers only P2. The Gravou event is
        ' watched to see that the save finished.
        j.PopulateForm(AnoS, 10, 111, False, New List(Of Integer) From {P1}, pkRubr)
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(j, "DGFuncionarios")
        Assert.Equal({"Rui Folha"}, g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
        ' The value is typed with a comma and saved as 12.5.
        g.Rows(0).Cells(3).Value = "12,5"
        Clica(j, "btGravar")
        Assert.True(gravou)
        Dim n As New UtilVencimentosNew
        Dim x = Assert.Single(n.GetValoresFolhaVencDescrRubrVencimentosExtra(pkRubr, AnoS, ""))
        ' The extra value is stored on P2's salary, on the test rubric, with activity 191.
        ' Classificacao_Economica holds P2's key as text and Nome_Abono the worker's name.
        Assert.Equal((CStr(P2), "Rui Folha", 191, rubrica, 12.5), (x.Classificacao_Economica, x.Nome_Abono, x.Tipo_Abono, x.FK_Abono, x.Valor_Abono))
        ' Changing the amount to 20, then deleting it, empties the rubric line's extra values
        ' again.
        n.SaveFolhaVencDescrRubrVencimentosExtra(x.PK_VencimentoAbonos, pkRubr, x.FK_Abono, x.FK_Vencimento, 20, "teste")
        Assert.Equal(20.0, n.GetValoresFolhaVencDescrRubrVencimentosExtra(pkRubr, AnoS, "")(0).Valor_Abono)
        n.DeleteFolhaVencDescrRubrVencimentosExtra(x.PK_VencimentoAbonos, "teste")
        Assert.Empty(n.GetValoresFolhaVencDescrRubrVencimentosExtra(pkRubr, AnoS, ""))
    End Sub

    ''' <summary>A double click on a sheet's deduction lists the staff it was taken from, with the amount.</summary>
    <Fact>
    Public Sub DescontoFolha_FuncionariosDoDesconto()
        Dim e = Sessao()
        Prepara()
        ' The salaries move to month 11, and only P1's salary gets the TSTCGA deduction of 110.
        ' The deduction is deleted by name first so the join finds one.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FK_Escola = @e, Ano = @a, Mes = 11 WHERE FK_Escola = @x; DELETE FROM Descontos WHERE Desconto = 'TSTCGA';" &
              "INSERT INTO Descontos (Desconto, Descricao, Tipo, Taxa, TaxaEntidade) VALUES ('TSTCGA', 'CGA teste', 4, 11, 23);" &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor, ValorEntidade) SELECT v.PK_Vencimento, d.PK_Desconto, 110, 230 FROM Vencimentos v, Descontos d WHERE v.FK_Pessoal = @p1 AND v.Ano = @a AND d.Desconto = 'TSTCGA'",
              SQL.Parameter("e", e), SQL.Parameter("a", AnoS), SQL.Parameter("x", Escola), SQL.Parameter("p1", P1))
        Dim m = AbreFolhas(e, 11)
        Dim g = Campo(Of System.Windows.Forms.DataGridView)(m, "DGDescricaoTipoDesconto")
        Dim linha = g.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "TSTCGA")
        g.CurrentCell = linha.Cells(0)
        ' Double-clicking the TSTCGA row lists one worker: P1 with 110. P2 is absent because it
        ' has no deduction of that code.
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New System.Windows.Forms.DataGridViewCellEventArgs(0, linha.Index)})
        Dim d = Campo(Of System.Windows.Forms.DataGridView)(System.Windows.Forms.Application.OpenForms.OfType(Of Global.Pessoal.JRelDescontos)().Last(), "DGDescontos")
        Assert.Equal({"Ana Folha|110"}, d.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.Cells(1).Value & "|" & CDbl(r.Cells(2).Value)).ToArray())
    End Sub

End Class

Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports InovarMais.Core
Imports Pessoal
Imports UglyToad.PdfPig

''' <summary>The report buttons of the staff bar (PE05) and of the payroll bar (BarraImpressoesVencimentos), from their button to the file in the downloads folder.</summary>
<Collection("Sessao")>
Public Class BotoesRelatoriosTests

    ''' <summary>The message boxes open before the test (other tests' ones), which are not the report's.</summary>
    Private Shared Antigas As New List(Of MyOKMessageBox)

    Private Shared Sub Entrar()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        Antigas = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList()
    End Sub

    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(ecra), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    Private Shared Function Ficheiro(nome As String) As String
        Dim f = Path.Combine(Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"))), nome)
        If File.Exists(f) Then File.Delete(f)
        Return f
    End Function

    Private Shared Function TextoPdf(f As String) As String
        Using Doc = PdfDocument.Open(f)
            Return String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
        End Using
    End Function

    ''' <summary>PE005 from the staff bar's button: the chosen staff member's name and qualifications in the PDF, and the access in the RGPD log.</summary>
    <Fact>
    Public Sub PE05_FichaBiografica_DaBarraComHabilitacoes()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'S', 901); SELECT LAST_INSERT_ID()", SQL.Parameter("n", "Ines " & marca)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalHabilitacoes (IDFuncionario, Habilitacao, Curso) VALUES (@pk, 'Mestrado', @c)", SQL.Parameter("pk", pk), SQL.Parameter("c", "Fisica" & marca))
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = pk
        Dim pdf = Ficheiro("PE005.pdf")

        Clica(Campo(Of Object)(New BarraImpressoesIdentificacao, "PE051"), "cmdReport")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ines" & marca, texto)
        Assert.Contains("Fisica" & marca, texto)
        Dim log = SQL.Q(SQL.BdItem.RGPD, "SELECT Vista FROM RGPD_Log WHERE FIND_IN_SET(@pk, PKsTitulares) ORDER BY PK_RGPD_Log DESC LIMIT 1", SQL.Parameter("pk", pk))
        Assert.StartsWith("PE005-", CStr(log.Rows(0)("Vista")))
    End Sub

    ''' <summary>PE074 from its button: the month's allowances of the funding source by economic classification, in the activity's column, with the total in words.</summary>
    <Fact>
    Public Sub PE074_ModRF3_AbonosPorClassificacaoETotalPorExtenso()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim ano = 2031, mes = 1 + CInt(Rnd() * 11)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE Ano = @a AND Mes = @m AND FonteFinanciamento = 111", SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'S', 902); SELECT LAST_INSERT_ID()", SQL.Parameter("n", "Luis " & marca)).Rows(0)(0))
        Dim rubrica = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO TabelaRubrica (ClassificacaoEconomica, Designacao) VALUES ('01.01.03', @d); SELECT LAST_INSERT_ID()", SQL.Parameter("d", marca)).Rows(0)(0))
        Dim venc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) " &
                              "VALUES (1, @pk, @a, @m, 111, 197, 1234.5, 0, 1234.5, NOW()); SELECT LAST_INSERT_ID()", SQL.Parameter("pk", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) VALUES (@v, @r, 1234.5)", SQL.Parameter("v", venc), SQL.Parameter("r", rubrica))
        ReportingHelper.Reporting_ReqFundos_Ano = ano
        ReportingHelper.Reporting_ReqFundos_Mes = mes
        ReportingHelper.Reporting_ReqFundos_Numero = 7
        ReportingHelper.Reporting_ReqFundos_FF = 111
        Dim pdf = Ficheiro(New InovarServices.Pessoal.RequisicaoFundosService().DaNomeFicheiroRFundos(UserHelper.EscolaCodigoEscolaMISI, 7))

        Clica(New PE074, "cmdReport")

        Dim texto = TextoPdf(pdf)
        ' The line of its classification: 0.00 under activities 190, 191 and 192, the amount under 197 (C4).
        Assert.Contains(marca & "0.000.000.001234.50", texto)
        Assert.Contains("D1:1", texto)
        Assert.Contains("MilDuzentoseTrintaeQuatroeuroseCinquentacêntimos", texto)
    End Sub

    ''' <summary>PE033 from its button, every FF: a page per bank (by the IBAN's bank code) with its staff's net pay, and the summary.</summary>
    <Fact>
    Public Sub PE33_RelacaoBancaria_UmaPaginaPorBanco()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim ano = 2032, mes = 2
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE Ano = @a AND Mes = @m", SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        For Each f In {Tuple.Create("Ana", "PT50003500000000000000001", 1111.11), Tuple.Create("Rui", "PT50001000000000000000002", 777.77)}
            Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc, IBAN) VALUES (@n, 'S', 903, @i); SELECT LAST_INSERT_ID()", SQL.Parameter("n", f.Item1 & marca), SQL.Parameter("i", f.Item2)).Rows(0)(0))
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (1, @pk, @a, @m, 111, 190, @v, 0, @v, NOW())",
                  SQL.Parameter("pk", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("v", f.Item3))
        Next
        ReportingHelper.Reporting_Bancos_AnoSeleccionado = ano
        ReportingHelper.Reporting_Bancos_MesSeleccionado = mes
        Dim pdf = Ficheiro("RelacaoBancaria.pdf")

        Clica(New PE33, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(System.Windows.Forms.Application.OpenForms.OfType(Of EscolherFF)().Last(), "rbtTodas").Checked = True
        Dim limite = Date.Now.AddSeconds(30)
        While Not File.Exists(pdf) AndAlso Date.Now < limite
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While

        Using Doc = PdfDocument.Open(pdf)
            Dim paginas = Doc.GetPages().Select(Function(p) p.Text.Replace(" ", "")).ToList
            Dim cgd = paginas.Single(Function(t) t.Contains("Ana" & marca))
            Assert.Contains("CaixaGeraldeDepósitos", cgd)
            Assert.DoesNotContain("Rui" & marca, cgd)
            Assert.Contains("BancoBPI", paginas.Single(Function(t) t.Contains("Rui" & marca)))
        End Using
    End Sub

    ''' <summary>The chooser the button opened.</summary>
    Private Shared Function Escolha(Of T As System.Windows.Forms.Form)() As T
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>The report button's click, then the year and month chosen in the EscolherSoAnoMes it opened.</summary>
    Private Shared Sub ClicaAnoMes(botao As Object, ano As Integer, mes As Integer)
        Clica(botao, "cmdReport")
        Dim dlg = Escolha(Of EscolherSoAnoMes)()
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(dlg, "CmbAno").SelectedItem = ano
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(dlg, "CmbMes").SelectedValue = mes
        Clica(dlg, "BtImprimir")
    End Sub

    ''' <summary>Waits for the file a report task sends; a message box instead fails the test with its text.</summary>
    Private Shared Sub Espera(f As String)
        Dim limite = Date.Now.AddSeconds(60)
        While Not File.Exists(f) AndAlso Date.Now < limite
            Dim m = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Except(Antigas).FirstOrDefault()
            If m IsNot Nothing Then m.Close() : Assert.Fail(m.ConteudoMensagem)
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Assert.True(File.Exists(f), f)
    End Sub

    ''' <summary>The message box the screen showed (closed here), or "".</summary>
    Private Shared Function Mensagem() As String
        Dim m = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Except(Antigas).LastOrDefault()
        If m Is Nothing Then Return ""
        m.Close()
        Return m.ConteudoMensagem
    End Function

    ''' <summary>Each row of the workbook's first sheet as its cells joined by "|".</summary>
    Private Shared Function LinhasXls(f As String) As List(Of String)
        Dim folha = New NPOI.HSSF.UserModel.HSSFWorkbook(New MemoryStream(File.ReadAllBytes(f))).GetSheetAt(0)
        Return Enumerable.Range(0, folha.LastRowNum + 1).Select(Function(i) folha.GetRow(i)).Where(Function(r) r IsNot Nothing).Select(Function(r) String.Join("|", r.Cells.Select(Function(c) c.ToString()))).ToList
    End Function

    Private Shared Function Funcionario(nome As String, docente As String) As Integer
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc, NumContribuinte) VALUES (@n, @d, 904, '123456789'); SELECT LAST_INSERT_ID()", SQL.Parameter("n", nome), SQL.Parameter("d", docente)).Rows(0)(0))
    End Function

    Private Shared Function Rubrica(marca As String) As Integer
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO TabelaRubrica (ClassificacaoEconomica, Designacao, TipoAbono) VALUES ('01.01.03', @d, 1); SELECT LAST_INSERT_ID()", SQL.Parameter("d", "Base" & marca)).Rows(0)(0))
    End Function

    ''' <summary>A saved salary of FF 111 (contract type 1) with the allowance of the rubric and, optionally, a deduction of the type (12 SS, 5 IRS...) on it.</summary>
    Private Shared Sub Vencimento(pk As Integer, ano As Integer, mes As Integer, rubrica As Integer, abonos As Double, Optional desconto As Integer = 0, Optional valor As Double = 0)
        Dim v = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, VencimentoBase, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) " &
                           "VALUES (1, @p, @a, @m, 111, 190, 1, @ab, @ab, @d, @ab - @d, NOW()); SELECT LAST_INSERT_ID()", SQL.Parameter("p", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("ab", abonos), SQL.Parameter("d", valor)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) VALUES (@v, @r, @ab)", SQL.Parameter("v", v), SQL.Parameter("r", rubrica), SQL.Parameter("ab", abonos))
        If desconto <> 0 Then SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor, Incidencia, ValorEntidade) SELECT @v, PK_Desconto, @d, @ab, ROUND(@ab * TaxaEntidade / 100, 2) FROM Descontos WHERE Tipo = @t ORDER BY PK_Desconto LIMIT 1",
                                    SQL.Parameter("v", v), SQL.Parameter("d", valor), SQL.Parameter("ab", abonos), SQL.Parameter("t", desconto))
    End Sub

    ''' <summary>
    ''' The payroll sheet of 2034/4 (FF 111) saved as MenuFolhas saves it and handed to the sheet bar: a teacher (1000, SS 110) and a
    ''' non-teacher (500, SS 55) of contract type 1, paid one rubric.
    ''' </summary>
    Private Shared Sub FolhaGravada(marca As String)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos IN (SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = 1 AND Ano = 2034 AND Mes = 4); " &
              "DELETE FROM FolhasVencimentos WHERE Fk_Escola = 1 AND Ano = 2034 AND Mes = 4; DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2034 AND Mes = 4")
        Dim r = Rubrica(marca)
        Vencimento(Funcionario("Ana " & marca, "S"), 2034, 4, r, 1000, 12, 110)
        Vencimento(Funcionario("Rui " & marca, "N"), 2034, 4, r, 500, 12, 55)
        Dim s As New InovarServices.Pessoal.UtilVencimentosFolhas
        s.GravaFolhaVencimentos(1, 2034, 4, 111, s.DaDadosFolhaVencimentos(1, 2034, 4, 111, True, False, False, True, ""), "127.0.0.1")
        ReportingHelper.Reporting_Folha_Vencimentos = s.DaDadosFolhaVencimentos(1, 2034, 4, 111, True, False, False, True, "")
    End Sub

    ''' <summary>PE030 from its button: the chooser ticks the staff member of the payroll list and hands on his key, so his payslip is printed.</summary>
    <Fact>
    Public Sub PE30_ReciboDoFuncionarioEscolhido()
        Entrar()
        Dim servico As New InovarServices.Pessoal.UtilVencimentosService
        If servico.DaAnoActivoVencimento(1) = 0 Then SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (1, 2026, 3, 1)")
        Dim ano = servico.DaAnoActivoVencimento(1), mes = servico.DaMesActivoVencimento(1)
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Joana " & marca, "S")
        Vencimento(pk, ano, mes, Rubrica(marca), 1357.91)
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = pk
        ReportingHelper.Reporting_Vencimento_AnoSeleccionado = ano
        ReportingHelper.Reporting_Vencimento_MesSeleccionado = mes
        Dim pdf = Ficheiro("ReciboVencimento.pdf")

        Clica(New PE30, "cmdReport")
        Clica(Escolha(Of EscolherFuncionariosVenc)(), "btImprimir")

        Espera(pdf)
        Dim texto = TextoPdf(pdf)
        Assert.Contains("Joana" & marca, texto)
        Assert.Contains("1357", texto)
        Assert.Contains("Base" & marca, texto)
    End Sub

    ''' <summary>PE030's chooser opened by a teacher, at a school without process management, lists the teacher's own payslip only.</summary>
    <Fact>
    Public Sub PE30_DocenteSoVeOProprioRecibo()
        Entrar()
        Dim servico As New InovarServices.Pessoal.UtilVencimentosService
        If servico.DaAnoActivoVencimento(1) = 0 Then SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (1, 2026, 3, 1)")
        Dim ano = servico.DaAnoActivoVencimento(1), mes = servico.DaMesActivoVencimento(1)
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Joana " & marca, "S"), r = Rubrica(marca)
        Vencimento(pk, ano, mes, r, 1000)
        Vencimento(Funcionario("Rui " & marca, "S"), ano, mes, r, 2000)
        Dim login = "docente." & marca & "@escola.example"
        Call New InovarServices.Pessoal.PessoalService().CreateUtilizador(login, "Segredo1!", login, New List(Of String) From {"Docente"}, login, "admin")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE PK_Pessoal = @p", SQL.Parameter("u", InovarServices.InovarMembership.GetPkUtilizador(login)), SQL.Parameter("p", pk))
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar(login, "Segredo1!"))
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = pk
        ReportingHelper.Reporting_Vencimento_AnoSeleccionado = ano
        ReportingHelper.Reporting_Vencimento_MesSeleccionado = mes

        Clica(New PE30, "cmdReport")

        Dim dlg = Escolha(Of EscolherFuncionariosVenc)()
        Dim lista = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(dlg, "DGListaProfessores")
        Assert.Equal({"Joana " & marca}, lista.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(l) CStr(l.Cells(1).Value)))
        dlg.Close()
    End Sub

    ''' <summary>PE025 before any sheet was shown answers as for a sheet not saved.</summary>
    <Fact>
    Public Sub PE25_SemFolhaEscolhida_Avisa()
        Entrar()
        Clica(New PE25, "cmdReport")
        Assert.Equal("As Folhas ainda não foram gravadas.", Mensagem())
    End Sub

    ''' <summary>PE032f from the staff bar with no staff member chosen says so.</summary>
    <Fact>
    Public Sub PE32f_SemFuncionarioEscolhido_Avisa()
        Entrar()
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = 0
        Clica(New PE32f, "cmdReport")
        Assert.Equal("Não indicou o Funcionário/Docente", Mensagem())
    End Sub

    ''' <summary>PE025 from the sheet bar: cover with the rubric, the deductions and the net in words, the staff summary and the per-staff pages.</summary>
    <Fact>
    Public Sub PE25_FolhaVencimentos_RostoSinteseEPaginas()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        FolhaGravada(marca)
        Dim pdf = Ficheiro("FolhaVencimentos.pdf")

        Clica(New PE25, "cmdReport")
        Clica(Escolha(Of EscolherFolhaVenc)(), "BtImprimir")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ana" & marca, texto)
        Assert.Contains("Rui" & marca, texto)
        Assert.Contains("Base" & marca, texto)
        Assert.Contains("Segurança", texto)
        ' 1500 paid less 165 deducted.
        Assert.Contains("MilTrezentoseTrintaeCincoeuros", texto)

        ' A teaching group ticked: that group's staff only.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET FK_CodigoGrupo = (SELECT PK_CodigoGrupo FROM CodigosGrupo WHERE CodGrupo = '100') WHERE Nome = @n", SQL.Parameter("n", "Ana " & marca))
        Ficheiro("FolhaVencimentos.pdf")
        Clica(New PE25, "cmdReport")
        Dim grupos = Campo(Of Gizmox.WebGUI.Forms.CheckedListBox)(Escolha(Of EscolherFolhaVenc)(), "LstGrupos")
        grupos.SetItemChecked(Enumerable.Range(0, grupos.Items.Count).First(Function(i) CStr(grupos.Items(i)).StartsWith("100 ")), True)
        Clica(Escolha(Of EscolherFolhaVenc)(), "BtImprimir")
        Espera(pdf)
        texto = TextoPdf(pdf)
        Assert.Contains("Ana" & marca, texto)
        Assert.DoesNotContain("Rui" & marca, texto)
    End Sub

    ''' <summary>PE089 and PE090 from the sheet bar: the rubric's and the deduction's value under the sheet's column, with the total.</summary>
    <Fact>
    Public Sub PE89_PE090_MapasDeControloPorFolha()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        FolhaGravada(marca)
        Dim abonos = Ficheiro("MapaControlo_Abonos.pdf"), descontos = Ficheiro("MapaControlo_Descontos.pdf")

        Clica(New PE89, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.CheckBox)(Escolha(Of EscolherDadosP089)(), "chkComNomeRubrica").Checked = True
        Clica(Escolha(Of EscolherDadosP089)(), "BtImprimir")
        Clica(New PE090, "cmdReport")

        ' The rubric's row: 1500 under the sheet's column, nothing under the six empty ones, 1500 in all.
        Assert.Contains("15000000001500", TextoPdf(abonos))
        Assert.Contains("165", TextoPdf(descontos))
    End Sub

    ''' <summary>PE047 from the sheet bar: with no rubric ticked the chooser says so; with all, each rubric's staff and their pay.</summary>
    <Fact>
    Public Sub PE047_FuncionariosPorRubrica()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        FolhaGravada(marca)
        Dim pdf = Ficheiro("FuncionariosPorRubricas.pdf")

        Clica(New PE047, "cmdReport")
        Dim dlg = Escolha(Of EscolherDadosPE047)()
        Campo(Of Gizmox.WebGUI.Forms.CheckBox)(dlg, "chkFF111").Checked = True
        Clica(dlg, "btImprimir")
        Assert.Equal("Não indicou nenhuma Rubrica", Mensagem())
        Campo(Of Gizmox.WebGUI.Forms.CheckBox)(dlg, "chkTodos").Checked = True
        Clica(dlg, "btImprimir")

        Espera(pdf)
        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ana" & marca, texto)
        Assert.Contains("Rui" & marca, texto)
    End Sub

    ''' <summary>PE075 from the SS tab: a page per rate with the staff's pay (34,75% for the SS deduction), then the summary.</summary>
    <Fact>
    Public Sub PE075_RelacaoSS_PorTaxa()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroSSLinhas WHERE FK_FicheiroSS IN (SELECT PK_FicheiroSS FROM FicheiroSS WHERE Fk_Escola = 1 AND Ano = 2033 AND Mes = 6); " &
              "DELETE FROM FicheiroSS WHERE Fk_Escola = 1 AND Ano = 2033 AND Mes = 6; DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2033 AND Mes = 6")
        Vencimento(Funcionario("Ve " & marca, "N"), 2033, 6, Rubrica(marca), 1000, 12, 110)
        ReportingHelper.Reporting_MenuSS_Ano = 2033
        ReportingHelper.Reporting_MenuSS_Mes = 6
        Dim pdf = Ficheiro("PE075.pdf")

        Clica(New PE075, "cmdReport")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ve" & marca, texto)
        Assert.Contains("34,75", texto)
        Assert.Contains("347", texto)
    End Sub

    ''' <summary>PE031c from the annual IRS tab: the chosen person's statement with the year's income and withholding, and the access in the RGPD log.</summary>
    <Fact>
    Public Sub PE31c_DeclaracaoIRS_DoFicheiroAnual()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2035")
        Dim pk = Funcionario("Rosa " & marca, "S")
        Vencimento(pk, 2035, 2, Rubrica(marca), 2468, 5, 321)
        ReportingHelper.Reporting_IRSAnual_AnoCivil = 2035
        ReportingHelper.Reporting_Menu_IRSAnual_ListaPessoal = New InovarServices.Pessoal.IRSService().DaLinhasIRS(1, 2035, 0)
        Dim pdf = Ficheiro("IRSRetencaoNaFonte.pdf")

        Clica(New PE31c, "cmdReport")
        Clica(Escolha(Of EscolherDadosP031c)(), "BtImprimir")

        Espera(pdf)
        Dim texto = TextoPdf(pdf)
        Assert.Contains("Rosa" & marca, texto)
        Assert.Contains("2468", texto)
        Assert.Contains("321", texto)
        Dim log = SQL.Q(SQL.BdItem.RGPD, "SELECT Vista FROM RGPD_Log WHERE FIND_IN_SET(@pk, PKsTitulares) ORDER BY PK_RGPD_Log DESC LIMIT 1", SQL.Parameter("pk", pk))
        Assert.StartsWith("PE031c-", CStr(log.Rows(0)("Vista")))
    End Sub

    ''' <summary>PEADEx and PEADEx_2 from the allowances tab: the month's lines, and each person's month beside the previous one.</summary>
    <Fact>
    Public Sub PEADEx_AbonosDescontosEMesAnterior()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Luz " & marca, "N"), r = Rubrica(marca)
        Vencimento(pk, 2025, 7, r, 900)
        Vencimento(pk, 2025, 8, r, 1000, 12, 110)
        Dim linhas = Ficheiro("Abonos_Descontos_2025_" & Replace(Utils.DaNomeMes(8, True), ".", "") & ".xls"), comparacao = Ficheiro("AbonosDescontos_2025_" & Utils.DaNomeMes(8, True) & ".xls")

        ClicaAnoMes(New PEADEx, 2025, 8)
        ClicaAnoMes(New PEADEx_2, 2025, 8)

        Dim doMes = LinhasXls(linhas).Where(Function(l) l.Contains("Luz " & marca)).ToList
        Assert.Contains(doMes, Function(l) l.Contains("Abono") AndAlso l.Contains("Base" & marca) AndAlso l.EndsWith("1000"))
        Assert.Contains(doMes, Function(l) l.Contains("Desconto") AndAlso l.Contains("SS") AndAlso l.EndsWith("110"))
        ' Gross before and now, allowances before and now, deductions before and now, net before and now.
        Assert.EndsWith("|900|1000|900|1000|0|110|900|890", LinhasXls(comparacao).Single(Function(l) l.Contains("Luz " & marca)))
    End Sub

    ''' <summary>PEADMex from the ADM tab: the file's lines, a line entered by hand marked as a manual record and as edited.</summary>
    <Fact>
    Public Sub PEADMex_LinhasDoFicheiroADM()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroADMLinhas WHERE FK_FicheiroADM IN (SELECT PK_FicheiroADM FROM FicheiroADM WHERE Fk_Escola = 1 AND Ano = 2033 AND Mes = 9); DELETE FROM FicheiroADM WHERE Fk_Escola = 1 AND Ano = 2033 AND Mes = 9")
        Dim s As New InovarServices.Pessoal.ADMService
        Dim f = s.GravaRegistoFicheiroADM(1, s.DaFicheiroADM(1, 2033, 9), "admin")
        s.GravaLinhaFicheiroADM(f, New InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroADM With {._FKPessoal = Funcionario("Teo " & marca, "S"), ._NomeBeneficiario = "Teo " & marca,
                                ._NUBBeneficiario = "123456789", ._AnoMesReporte = "203309", ._TipoMovimento = "1", ._FonteFinanciamento = "111", ._RemuneracaoFinal = 1500, ._DescontoFinal = 52.5}, True, "admin")
        ReportingHelper.Reporting_MenuADM_Listagem = s.DaFicheiroADM(1, 2033, 9)._FicheiroADMValores
        Dim xls = Ficheiro("ADM.xls")

        Clica(New PEADMex, "cmdReport")

        Assert.Equal("123456789|Teo " & marca & "|1|203309|111|1500|52.5|S|S", LinhasXls(xls).Single(Function(l) l.Contains(marca)))
    End Sub

    ''' <summary>PERFEx from the funds request tab: the year's requests added up by funding source and rubric, per activity.</summary>
    <Fact>
    Public Sub PERFEx_AcumuladosPorAtividade()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos WHERE FK_Escola = 1 AND Ano_Requisicao = 2037")
        For Each m In {3, 4}
            Dim q = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos (FK_Escola, Ano_Requisicao, Mes_Requisicao, FF_Requisicao, Numero_Requisicao, Valor_Requisicao) VALUES (1, 2037, @m, 111, @m, 0); SELECT LAST_INSERT_ID()", SQL.Parameter("m", m)).Rows(0)(0))
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos_Rubricas (FK_RequisicaoFundos, Sigla_Rubrica, Valor_Activ190, Valor_Activ197) VALUES (@q, @s, 100, 25)", SQL.Parameter("q", q), SQL.Parameter("s", marca))
        Next
        ReportingHelper.Reporting_ReqFundos_Ano = 2037
        Dim xls = Ficheiro("RequisicaoFundosAcumuladosAtividades.xls")

        Clica(New PERFEx, "cmdReport")

        Dim folha = LinhasXls(xls)
        Assert.Equal("FF|Rubrica|Atividade 190|Atividade 191|Atividade 192|Atividade 197|Atividade 198|Atividade 199|Atividade 957|Atividade 519|Total", folha(0))
        Assert.Equal("111|" & marca & "|200|0|0|50|0|0|0|0|250", folha.Single(Function(l) l.Contains(marca)))
    End Sub

    ''' <summary>PEINSSEx and PEPrimavera (multi-currency schools): the month's INSS deductions per worker and the lines prepared for the ERP.</summary>
    <Fact>
    Public Sub PEINSSEx_PEPrimavera_ExtratosDoMes()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Descontos (Desconto, Descricao, Tipo, Taxa, TaxaEntidade) SELECT 'INSS', 'INSS', 80, 3, 8 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Descontos WHERE Tipo = 80);" &
              "INSERT INTO ExportaPrimavera (CDU_SIG_Linha, CDU_SIG_Ano, CDU_SIG_mes, CDU_SIG_CONTRIBUINTE) VALUES (1, 2025, 10, @c)", SQL.Parameter("c", marca))
        Vencimento(Funcionario("Ines " & marca, "S"), 2025, 10, Rubrica(marca), 2000, 80, 60)
        Dim inss = Ficheiro("Descontos_INSS_2025_" & Utils.DaNomeMes(10, True) & ".xls"), primavera = Ficheiro("DadosPrimavera.xls")

        ClicaAnoMes(New PEINSSEx, 2025, 10)
        ClicaAnoMes(New PEPrimavera, 2025, 10)

        Assert.Contains("|2000|60|", LinhasXls(inss).Single(Function(l) l.Contains("Ines " & marca)))
        Assert.Contains(LinhasXls(primavera), Function(l) l.Contains("|" & marca & "|"))
    End Sub

    ''' <summary>PE029/PE292 and PE031/PE031a count income and contributions as the IRS-A tab and PE031c do: the income IRS fell on (not the meal allowance), SS/CGA and ADSE.</summary>
    <Fact>
    Public Sub IRS_RelacaoEDeclaracao_MesmaRegraDoSeparadorIRS()
        Entrar()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2039")
        Dim pk = Funcionario("Ana " & Guid.NewGuid().ToString("N").Substring(0, 6), "S")
        Vencimento(pk, 2039, 1, Rubrica("x"), 1000, 5, 150)
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET TotalAbonos = 1126 WHERE FK_Pessoal = @p; INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT PK_Vencimento, 5, 126 FROM Vencimentos WHERE FK_Pessoal = @p; " &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor, Incidencia) SELECT PK_Vencimento, d.PK, d.V, 1000 FROM Vencimentos, (SELECT 2 AS PK, 110 AS V UNION SELECT 1, 35) d WHERE FK_Pessoal = @p", SQL.Parameter("p", pk))
        Dim separador = New InovarServices.Pessoal.IRSService().DaLinhasIRS(1, 2039, 0).Single()
        Assert.Equal({1000.0, 145.0}, {separador.Rendimentos_Ano, separador.Contribuicao_Final + separador.Contribuicao_ADSE})
        Dim relacao = New InovarServices.Pessoal.ImpressoesService().ImprimirMapaRelacaoAnualIRS(1, 2039).Rows.Cast(Of DataRow)().Single()
        Assert.Equal({1000.0, 150.0, 145.0}, {CDbl(relacao("Tributavel")), CDbl(relacao("IRS")), CDbl(relacao("SS"))})
        Dim declaracao = New InovarServices.Pessoal.ImpressoesService().ImprimirMapa031(1, 2039, New List(Of Integer) From {pk}).Values.Single().Single().Rows(0)
        Assert.Equal({1000.0, 145.0}, {CDbl(declaracao("TTributavelH")), CDbl(declaracao("TContribuicoesH"))})
    End Sub

    ''' <summary>PE031 from the allowances tab: the chosen person's statement heads the year's totals (taxable income, withholding) over its months.</summary>
    <Fact>
    Public Sub PE31_DeclaracaoIRS_TotaisDoAno()
        Entrar()
        SQL.X(SQL.BdItem.Pessoal, "INSERT IGNORE INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (1, 2026, 3, 0)")
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Olga " & marca, "S"), r = Rubrica(marca)
        Vencimento(pk, 2026, 1, r, 1000, 5, 100)
        Vencimento(pk, 2026, 2, r, 1200, 5, 150)
        ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc = pk
        ReportingHelper.Reporting_ListaPKPessoal_MenuVencAbonos = New InovarServices.Pessoal.UtilVencimentosService().DaListaFuncionariosComVencimentoProcessado(1, 2026)
        Dim pdf = Ficheiro("IRSRetencaoNaFonte.pdf")

        Clica(New PE31, "cmdReport")
        Dim dlg = Escolha(Of EscolherFuncionariosAno)()
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(dlg, "cmbAno").SelectedValue = 2026
        Clica(dlg, "btImprimir")

        Espera(pdf)
        Dim texto = TextoPdf(pdf)
        Assert.Contains("Olga" & marca, texto)
        Assert.Contains("TributavelH:2200", texto)
        Assert.Contains("IRSH:250", texto)
    End Sub

    ''' <summary>PE035 from the ADSE tab, every FF: the month's ADSE deductions with the employer's total.</summary>
    <Fact>
    Public Sub PE35_RelacaoADSE_ComTotalDaEntidade()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2033 AND Mes = 7")
        Vencimento(Funcionario("Sa " & marca, "N"), 2033, 7, Rubrica(marca), 1000, 3, 35)
        ReportingHelper.Reporting_MenuADSE_AnoSeleccionado = 2033
        ReportingHelper.Reporting_MenuADSE_MesSeleccionado = 7
        Dim pdf = Ficheiro("RelDescontosADSE.pdf")

        Clica(New PE35, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(Escolha(Of EscolherFF)(), "rbtTodas").Checked = True

        Espera(pdf)
        Dim texto = TextoPdf(pdf)
        Assert.Contains("Sa" & marca, texto)
        Assert.Contains("TotalEP:" & (1000 * CDbl(SQL.Q(SQL.BdItem.Pessoal, "SELECT TaxaEntidade FROM Descontos WHERE Tipo = 3 ORDER BY PK_Desconto LIMIT 1").Rows(0)(0)) / 100), texto)
    End Sub

    ''' <summary>PE038 from the CGA tab for a month without CGA deductions: the no-data message, and no file.</summary>
    <Fact>
    Public Sub PE038_MesSemDescontosCGA_Avisa()
        Entrar()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2036 AND Mes = 5")
        ReportingHelper.Reporting_MenuCGA_AnoSeleccionado = 2036
        ReportingHelper.Reporting_MenuCGA_MesSeleccionado = 5
        Dim pdf = Ficheiro("RelDescontosCGA.pdf")

        Clica(New PE038, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(Escolha(Of EscolherFF)(), "rbtTodas").Checked = True

        Assert.Equal("Não existem dados para Imprimir", Mensagem())
        Assert.False(File.Exists(pdf))
    End Sub

    ''' <summary>PE035 for a month without ADSE deductions: the message, and no report sent.</summary>
    <Fact>
    Public Sub PE35_MesSemDescontos_AvisaSemFicheiro()
        Entrar()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Escola = 1 AND Ano = 2041 AND Mes = 5")
        ReportingHelper.Reporting_MenuADSE_AnoSeleccionado = 2041
        ReportingHelper.Reporting_MenuADSE_MesSeleccionado = 5
        Dim pdf = Ficheiro("RelDescontosADSE.pdf")

        Clica(New PE35, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(Escolha(Of EscolherFF)(), "rbtTodas").Checked = True

        Assert.Equal("Não existem dados para Imprimir", Mensagem())
        Assert.False(File.Exists(pdf))
    End Sub

    ''' <summary>PE101 for a month without ADM deductions: the no-data message, and no empty file sent.</summary>
    <Fact>
    Public Sub PE101_DescontosADM_MesSemDescontosAvisa()
        Entrar()
        ReportingHelper.Reporting_MenuADM_AnoSeleccionado = 2041
        ReportingHelper.Reporting_MenuADM_MesSeleccionado = 9
        Dim pdf = Ficheiro("RelDescontosADM.pdf")

        Clica(New PE101, "cmdReport")
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(Escolha(Of EscolherFF)(), "rbtTodas").Checked = True

        Assert.Equal("Não existem dados para Imprimir", Mensagem())
        Assert.False(File.Exists(pdf))
    End Sub

End Class

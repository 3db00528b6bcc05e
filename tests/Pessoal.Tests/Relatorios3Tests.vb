Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports InovarMais.Core
Imports Pessoal
Imports UglyToad.PdfPig

''' <summary>The report buttons PE05 (staff bar) and PE074 (payroll bar), from their button to the file in the downloads folder.</summary>
<Collection("Sessao")>
Public Class Relatorios3Tests

    Private Shared Sub Entrar()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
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

End Class

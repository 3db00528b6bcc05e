Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Xml.Linq
Imports InovarMais.Core
Imports Newtonsoft.Json.Linq

''' <summary>The web parts through the program's web host (as `Pessoal.exe --web` starts it): the API modules, the SOAP service, the Filtros page.</summary>
Public Class WebTests
    Implements IClassFixture(Of WebTests.Anfitriao)

    ''' <summary>One host for the class, on a free port of 127.0.0.1, over the tests' folder (the program and its pages are copied there).</summary>
    Public Class Anfitriao
        Implements IDisposable
        ''' <summary>
        ''' Base address ends in a slash, so every caller appends a relative path without a leading
        ''' one, e.g. "api/DiretorNotificacoes/".
        ''' </summary>
        Public ReadOnly Url As String
        Private ReadOnly _servidor As WebHost.Servidor

        Public Sub New()
            ' Port 0 makes the system pick a free loopback port; the listener is stopped at once
            ' so the server can bind that same port.
            Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Dim porta = DirectCast(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            ' The server's root folder is the test output folder, where the program's pages sit
            ' beside the test assembly.
            _servidor = New WebHost.Servidor(porta, New WebAPI.CustomBootstrapper(), AppDomain.CurrentDomain.BaseDirectory)
            _servidor.Start()
            Url = "http://127.0.0.1:" & porta & "/"
        End Sub

        ''' <summary>
        ''' xUnit calls this once, after the last test of the class, because the fixture is shared
        ''' through IClassFixture.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            _servidor.Stop()
        End Sub
    End Class

    Private ReadOnly _url As String

    ''' <summary>
    ''' xUnit injects the one shared fixture; only its base address is kept.
    ''' </summary>
    Public Sub New(anfitriao As Anfitriao)
        _url = anfitriao.Url
    End Sub

    ''' <summary>
    ''' Sends a GET, or a SOAP POST when a body is given, and returns the status code and body text.
    ''' Error statuses such as 401, 403, 404 and 500 raise a WebException that carries a response;
    ''' the filter turns those into an ordinary result so tests can assert the code. A failure with
    ''' no response, such as a refused connection, still throws.
    ''' </summary>
    Private Function Pede(caminho As String, Optional authorization As String = Nothing, Optional soap As String = Nothing) As Tuple(Of Integer, String)
        Dim req = DirectCast(WebRequest.Create(_url & caminho), HttpWebRequest)
        If authorization IsNot Nothing Then req.Headers("Authorization") = authorization
        If soap IsNot Nothing Then
            req.Method = "POST"
            req.ContentType = "text/xml; charset=utf-8"
            ' SOAP 1.1 sends the action as a quoted URI; it names the operation the body calls.
            req.Headers("SOAPAction") = """http://tempuri.org/ExportaPrimavera"""
            Dim b = Encoding.UTF8.GetBytes(soap)
            req.GetRequestStream().Write(b, 0, b.Length)
        End If
        Dim resp As HttpWebResponse
        Try
            resp = DirectCast(req.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            resp = DirectCast(ex.Response, HttpWebResponse)
        End Try
        Using r As New StreamReader(resp.GetResponseStream())
            Return Tuple.Create(CInt(resp.StatusCode), r.ReadToEnd())
        End Using
    End Function

    ''' <summary>
    ''' Builds an HTTP Basic header from the raw key: Latin-1 bytes, then Base64. For example, "ab"
    ''' becomes the bytes 0x61 0x62, then "YWI=", giving "Basic YWI=".
    ''' </summary>
    Private Shared Function Basic(chave As String) As String
        Return "Basic " & Convert.ToBase64String(Encoding.GetEncoding("iso-8859-1").GetBytes(chave))
    End Function

    ''' <summary>
    ''' api/DiretorNotificacoes: only with the notifications key; counts absences waiting for dispatch
    ''' in the last 5 days and those dispatched in the last 3, whole days.
    ''' </summary>
    <Fact>
    Public Sub DiretorNotificacoes_ContaPorDespacharEDespachadas()
        ' Rows are tagged through Observacoes, so this clears leftovers of an interrupted run
        ' without touching other rows.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ComunicacaoFalta WHERE Observacoes = 'WebTests'")
        Dim chave = Basic(System.Configuration.ConfigurationManager.AppSettings("ApiKeyNotificacoes"))
        ' Counts are read before inserting because the table may hold unknown rows; the test
        ' asserts only the increase.
        Dim antes = JObject.Parse(Pede("api/DiretorNotificacoes/", chave).Item2)
        Dim hoje = Date.Today
        ' Four rows. An absence 5 days ago with no decision falls inside the 5-day window, and one
        ' 6 days ago falls outside. A decision 3 days ago at 18:00 falls inside the 3-day window,
        ' and one 4 days ago at 23:00 falls outside, so the window counts whole days rather than
        ' hours. Each counter should therefore rise by exactly one.
        For Each d In {New Object() {hoje.AddDays(-5), DBNull.Value, DBNull.Value}, New Object() {hoje.AddDays(-6), DBNull.Value, DBNull.Value},
                       New Object() {hoje.AddDays(-9), "Deferido", hoje.AddDays(-3).AddHours(18)}, New Object() {hoje.AddDays(-9), "Deferido", hoje.AddDays(-4).AddHours(23)}}
            ' DBNull in the parameters stores NULL for a pending absence's decision and date.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ComunicacaoFalta (DiaFalta, Autorizacao, DataAutorizacao, Observacoes) VALUES (@dia, @aut, @data, 'WebTests')",
                  SQL.Parameter("dia", d(0)), SQL.Parameter("aut", d(1)), SQL.Parameter("data", d(2)))
        Next
        Try
            Dim r = Pede("api/DiretorNotificacoes/", chave)
            Assert.Equal(200, r.Item1)
            Dim depois = JObject.Parse(r.Item2)
            Assert.True(CBool(depois("OK")))
            Assert.Equal(CInt(antes("Data")("FaltasPorDespachar")) + 1, CInt(depois("Data")("FaltasPorDespachar")))
            Assert.Equal(CInt(antes("Data")("FaltasDespachadas")) + 1, CInt(depois("Data")("FaltasDespachadas")))

            ' No header, a wrong key, and a payload that is not Base64 must each give 401 rather
            ' than a server error.
            Assert.Equal(401, Pede("api/DiretorNotificacoes/").Item1)
            Assert.Equal(401, Pede("api/DiretorNotificacoes/", Basic("outra")).Item1)
            Assert.Equal(401, Pede("api/DiretorNotificacoes/", "Basic não-é-base64").Item1)
        Finally
            ' Runs even when an assertion fails, so the tagged rows never outlive the test.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ComunicacaoFalta WHERE Observacoes = 'WebTests'")
        End Try
    End Sub

    ''' <summary>api/reqfundos/inforf/{ano}: the year's funds requests for the key as the module holds it, 403 otherwise; a year that is not a number is no route.</summary>
    <Fact>
    Public Sub ReqFundosInfoRF_RequisicoesDoAnoSoComChave()
        ' Years this far ahead hold no real requests, so the delete and the insert touch only test
        ' rows.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos WHERE Ano_Requisicao IN (2090, 2091)")
        ' Month 3 is inserted before month 1 to check ordering, and the 2090 row checks the year
        ' filter.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO RequisicaoFundos (Ano_Requisicao, Mes_Requisicao, Numero_Requisicao, FF_Requisicao, Valor_Requisicao) VALUES (2091, 3, 2, 111, 10.5), (2091, 1, 1, 111, 100), (2090, 1, 1, 111, 1)")
        Try
            ' Here the key follows "Basic " as stored, not Base64-encoded.
            Dim r = Pede("api/reqfundos/inforf/2091", "Basic " & System.Configuration.ConfigurationManager.AppSettings("ApiKeyRequisicaoFundos"))
            Assert.Equal(200, r.Item1)
            Dim j = JObject.Parse(r.Item2)
            Assert.True(CBool(j("OK")))
            ' Months must come back ascending, 1 then 3, whatever the insertion order, and without
            ' the 2090 row.
            Assert.Equal({1, 3}, j("Data").Select(Function(x) CInt(x("Mes"))).ToArray())
            Assert.Equal(10.5D, CDec(j("Data")(1)("Valor")))

            Assert.Equal(403, Pede("api/reqfundos/inforf/2091").Item1)
            ' The Base64 form of the same key is refused with 403, as is no header at all.
            Assert.Equal(403, Pede("api/reqfundos/inforf/2091", Basic(System.Configuration.ConfigurationManager.AppSettings("ApiKeyRequisicaoFundos"))).Item1)
            ' A non-numeric year matches no route, so the answer is 404 rather than 403.
            Assert.Equal(404, Pede("api/reqfundos/inforf/ano", "Basic " & System.Configuration.ConfigurationManager.AppSettings("ApiKeyRequisicaoFundos")).Item1)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos WHERE Ano_Requisicao IN (2090, 2091)")
        End Try
    End Sub

    ''' <summary>SOAP ExportaPrimavera (webservice.asmx): the month's ERP lines in line order for the school's key; another key is a fault.</summary>
    <Fact>
    Public Sub ExportaPrimavera_SoapDevolveLinhasDoMes()
        ' Config row 1 is shared with the program, so its key is saved here and put back in
        ' Finally.
        Dim chaveAntes = SQL.Q(SQL.BdItem.Pessoal, "SELECT ChavePrimavera FROM Config WHERE Pk_Config = 1").Rows(0)(0)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ExportaPrimavera WHERE CDU_SIG_Ano = 2091")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET ChavePrimavera = 'chave-do-teste' WHERE Pk_Config = 1")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportaPrimavera (CDU_SIG_Linha, CDU_SIG_Ano, CDU_SIG_mes, CDU_SIG_NOME, CDU_SIG_VALOR) VALUES (2, 2091, 7, 'Bruno', '850.00'), (1, 2091, 7, 'Ana', '1200.10'), (1, 2091, 8, 'Carla', '1.00')")
        ' String.Format fills {0} with the key; the body's namespace matches the namespace used in
        ' SOAPAction.
        Dim envelope = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                       "<ExportaPrimavera xmlns=""http://tempuri.org/""><mes>7</mes><ano>2091</ano><key>{0}</key></ExportaPrimavera></soap:Body></soap:Envelope>"
        Try
            Dim r = Pede("webservice.asmx", soap:=String.Format(envelope, "chave-do-teste"))
            Assert.Equal(200, r.Item1)
            Dim ns As XNamespace = "http://tempuri.org/"
            ' Result rows are picked by element name in the service namespace, whatever their
            ' nesting.
            Dim linhas = XDocument.Parse(r.Item2).Descendants(ns + "ExportaPrimavera").ToList()
            Assert.Equal({"Ana", "Bruno"}, linhas.Select(Function(l) l.Element(ns + "CDU_SIG_NOME").Value).ToArray())
            ' The value is compared as text, so the two stored decimals must come through
            ' unchanged.
            Assert.Equal("1200.10", linhas(0).Element(ns + "CDU_SIG_VALOR").Value)

            ' A wrong key becomes a SOAP fault: status 500, with the message in the body.
            Dim errada = Pede("webservice.asmx", soap:=String.Format(envelope, "outra"))
            Assert.Equal(500, errada.Item1)
            Assert.Contains("Chave inválida", errada.Item2)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ExportaPrimavera WHERE CDU_SIG_Ano = 2091")
            ' Passing the saved value as a parameter restores it even when it was NULL.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET ChavePrimavera = @c WHERE Pk_Config = 1", SQL.Parameter("c", chaveAntes))
        End Try
    End Sub

    ''' <summary>Form1's page WebComponent/Filtros.aspx: the staff identification grid, text cells unwrapped, dates short and day first, in the program's culture.</summary>
    <Fact>
    Public Sub Filtros_MostraGrelhaDoPessoal()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome = 'Teste Web Filtros'")
        ' The date is stored in ISO form; the page must show it day first.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Numproc, Data_Val) VALUES ('Teste Web Filtros', 98765, '2031-05-20')")
        Try
            Dim r = Pede("WebComponent/Filtros.aspx")
            Assert.Equal(200, r.Item1)
            ' Matches a column header cell as the grid renders it.
            Assert.Contains("<th scope=""col"">Nome</th>", r.Item2)
            Assert.Contains("<td><nobr>Teste Web Filtros</nobr></td>", r.Item2)
            ' For example, 2031-05-20 must appear as 20/05/2031, with no time part.
            Assert.Contains("<td>20/05/2031</td>", r.Item2)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome = 'Teste Web Filtros'")
        End Try
    End Sub

    ''' <summary>The reCAPTCHA page: a ticked box sends a token and the page answers with its RaiseEvents script; an empty one does not.</summary>
    <Fact>
    Public Sub Recaptcha_SoComTokenChamaRaiseEvents()
        ' The first GET supplies the hidden fields the postback needs.
        Dim pagina = Pede("Recaptcha/AspxPage.aspx")
        Assert.Equal(200, pagina.Item1)
        ' Takes the value attribute of the first tag whose name attribute comes before its value.
        ' With no match, Groups(1).Value is an empty string.
        Dim campo = Function(nome As String) Text.RegularExpressions.Regex.Match(pagina.Item2, "name=""" & nome & """[^>]*value=""([^""]*)""").Groups(1).Value
        ' Posts the form back with its view state and event validation, so the page accepts it as
        ' its own postback. The token field is added only when a token is given.
        Dim envia = Function(token As String)
                        Dim corpo = "__VIEWSTATE=" & Uri.EscapeDataString(campo("__VIEWSTATE")) & "&__EVENTVALIDATION=" & Uri.EscapeDataString(campo("__EVENTVALIDATION")) &
                                    "&btnGo=Continuar" & If(token Is Nothing, "", "&g-Recaptcha-Response=" & token)
                        Dim req = DirectCast(WebRequest.Create(_url & "Recaptcha/AspxPage.aspx"), HttpWebRequest)
                        req.Method = "POST" : req.ContentType = "application/x-www-form-urlencoded"
                        Dim b = Encoding.UTF8.GetBytes(corpo)
                        req.GetRequestStream().Write(b, 0, b.Length)
                        ' Nothing catches an error status here, so one would throw and fail the
                        ' test.
                        Using r As New StreamReader(req.GetResponse().GetResponseStream())
                            Return r.ReadToEnd()
                        End Using
                    End Function
        Assert.Contains("data-sitekey=""local""", pagina.Item2)
        ' Sends back the value the page itself put in its response field.
        Assert.Contains("RaiseEvents();", envia(campo("g-Recaptcha-Response")))
        ' With no token field at all, the page must not emit the script.
        Assert.DoesNotContain("RaiseEvents();", envia(Nothing))
    End Sub

    ''' <summary>
    ''' Clients that drop their connection (a reset) before the reply end their own requests only: `Pessoal.exe --web`, in a process
    ''' of its own (this test host outlives an exception that leaves a thread, the program does not), goes on answering.
    ''' </summary>
    <Fact>
    Public Sub ClienteQueDesliga_ServidorContinuaAResponder()
        Dim pasta = AppDomain.CurrentDomain.BaseDirectory
        ' The original config text is kept so the Finally block can restore it byte for byte.
        Dim config = Path.Combine(pasta, "Pessoal.exe.config"), original = File.ReadAllText(config)
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim porta = DirectCast(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        ' Replaces only the digits of the PortaWeb setting. "${1}" is used instead of "$1" because
        ' the port digits follow, and "$1" followed by 5 would be read as group 15.
        File.WriteAllText(config, Text.RegularExpressions.Regex.Replace(original, "(key=""PortaWeb"" value="")\d+", "${1}" & porta))
        ' Runs the real program under mono as a separate process, with stdout redirected so its
        ' announced address can be read.
        Dim web = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(pasta, "Pessoal.exe") & """ --web") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' ReadLine blocks until the program prints its address, which serves as the readiness
            ' signal.
            Dim url = web.StandardOutput.ReadLine() & "webservice.asmx?wsdl"   ' the address, written once it serves
            Assert.Contains("ExportaPrimavera", New WebClient().DownloadString(url))
            For i = 1 To 3
                Using c As New Sockets.TcpClient("127.0.0.1", porta)
                    ' Linger on with a zero timeout makes Close send a reset instead of a normal
                    ' close, so the server meets a reset before it can reply.
                    c.LingerState = New Sockets.LingerOption(True, 0)
                    Dim b = Encoding.ASCII.GetBytes("GET /webservice.asmx?wsdl HTTP/1.1" & vbCrLf & "Host: 127.0.0.1" & vbCrLf & vbCrLf)
                    c.GetStream().Write(b, 0, b.Length)
                End Using
            Next
            ' Gives the server time to try writing to the reset sockets before it is probed again.
            Threading.Thread.Sleep(2000)
            ' The same request succeeding again shows the process survived all three resets.
            Assert.Contains("ExportaPrimavera", New WebClient().DownloadString(url))
        Finally
            ' Config is restored after the kill, so later runs read the original port.
            If Not web.HasExited Then web.Kill()
            File.WriteAllText(config, original)
        End Try
    End Sub

    ''' <summary>
    ''' SOAP ExportaPrimavera for a month with a salary the program saved: the month's lines are that salary's
    ''' allowances (A) and deductions (D), with the worker's name and tax number, the rubric's code and its value.
    ''' </summary>
    <Fact>
    Public Sub ExportaPrimavera_DevolveLinhasDosVencimentosGravados()
        ' A year far ahead, so every delete keyed on it removes only this test's rows.
        Const Ano As Integer = 2092, Mes As Integer = 2
        ' The salary services read the session, so the context and user must exist before profiles
        ' and globals are loaded.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        Dim escola = UserHelper.IDDaEscola
        Dim chaveAntes = SQL.Q(SQL.BdItem.Pessoal, "SELECT ChavePrimavera FROM Config WHERE Pk_Config = 1").Rows(0)(0)
        ' Children are deleted before their parents: allowances and deductions before Vencimentos,
        ' and the worker last. It runs both before and after the test.
        Dim limpa = Sub() SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE Ano = @ano);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE Ano = @ano);" &
            "DELETE FROM Vencimentos WHERE Ano = @ano; DELETE FROM ExportaPrimavera WHERE CDU_SIG_Ano = @ano; DELETE FROM TabelaIndices WHERE Ano = @ano;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario = 95301; DELETE FROM PessoalTempoServico WHERE IDFuncionario = 95301; DELETE FROM Pessoal WHERE PK_Pessoal = 95301", SQL.Parameter("ano", Ano))
        limpa()
        ' The worker's index has a value row for the year, plus service time and one deduction
        ' link; these feed the salary calculation.
        SQL.X(SQL.BdItem.Pessoal,
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS, DataNascimento, NumContribuinte, IBAN) VALUES " &
            "(95301, 'Rita Primavera', 9301, 'S', 1, 9367, 0, 2, '1980-02-03', '123456789', 'PT50003501230000000000026');" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (95301, '2091-09-01', 22, 22);" &
            "INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (@ano, 1, 9367, 2000);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, NumBeneficiario) VALUES (95301, 21, '11111111111');" &
            "UPDATE Config SET ChavePrimavera = 'chave-do-teste' WHERE Pk_Config = 1", SQL.Parameter("ano", Ano))
        Try
            Dim vs As New InovarServices.Pessoal.VencimentosService()
            Dim v = vs.DaVencimentoFuncionario(escola, 95301, Ano, Mes, 111, Nothing, -1, True, "PROCESSAMENTO NORMAL", 0, "127.0.0.1", False, -1, False, Nothing, "600000000", False)
            ' Saves the computed salary and returns its key, which scopes the read-back below.
            Dim pk = vs.GravaVencimento(v, escola, Ano, Mes, 111, 190, "admin", "127.0.0.1")
            ' Builds "A code value" for allowances and "D name value" for deductions, with values
            ' cast to text and sorted, so the comparison with the export ignores order.
            Dim gravadas = SQL.Q(SQL.BdItem.Pessoal, "SELECT 'A', r.CodigoInterno, CAST(a.Valor AS CHAR) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = @v " &
                                   "UNION ALL SELECT 'D', d.Desconto, CAST(x.Valor AS CHAR) FROM VencimentosDescontos x JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto WHERE x.FK_Vencimento = @v", SQL.Parameter("v", pk)).
                                   Rows.Cast(Of DataRow)().Select(Function(g) g(0) & " " & g(1) & " " & g(2)).OrderBy(Function(x) x).ToArray()
            ' Requiring at least one known allowance and one known deduction keeps the comparison
            ' below from passing on two empty sets.
            Assert.Contains(gravadas, Function(x) x.StartsWith("A D10 "))
            Assert.Contains(gravadas, Function(x) x.StartsWith("D SS "))

            Dim envelope = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                           "<ExportaPrimavera xmlns=""http://tempuri.org/""><mes>" & Mes & "</mes><ano>" & Ano & "</ano><key>chave-do-teste</key></ExportaPrimavera></soap:Body></soap:Envelope>"
            Dim r = Pede("webservice.asmx", soap:=envelope)
            Assert.Equal(200, r.Item1)
            Dim ns As XNamespace = "http://tempuri.org/"
            Dim linhas = XDocument.Parse(r.Item2).Descendants(ns + "ExportaPrimavera").ToList()
            Dim campo = Function(l As XElement, n As String) l.Element(ns + n).Value
            ' The export lines, formatted the same way and sorted, must equal the saved set
            ' exactly: no line added or lost.
            Assert.Equal(gravadas, linhas.Select(Function(l) campo(l, "CDU_SIG_ABONDESC") & " " & campo(l, "CDU_SIG_CODIGOABONODESC") & " " & campo(l, "CDU_SIG_VALOR")).OrderBy(Function(x) x).ToArray())
            Assert.All(linhas, Sub(l)
                                   Assert.Equal("Rita Primavera", campo(l, "CDU_SIG_NOME"))
                                   Assert.Equal("123456789", campo(l, "CDU_SIG_CONTRIBUINTEFUNCI"))
                                   Assert.Equal("111", campo(l, "CDU_SIG_FonteFinan"))
                               End Sub)
            ' Line numbers must run 1 to n with no gap, in document order.
            Assert.Equal(Enumerable.Range(1, linhas.Count), linhas.Select(Function(l) CInt(campo(l, "CDU_SIG_Linha"))))
        Finally
            limpa()
            ' Restored after limpa, so the export key returns to its saved value last.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET ChavePrimavera = @c WHERE Pk_Config = 1", SQL.Parameter("c", chaveAntes))
            HttpContext.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Diversos » Auxílios, a fix whose job fails (the DL 10/2021 recalculation, whose rule is not in the program): the
    ''' progress window hands the job's error to the screen, which shows it, instead of opening the review as if done.
    ''' </summary>
    <Fact>
    Public Sub BarraProgresso_FixQueFalhaMostraOErro()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        Dim menu As New MenuAuxilios
        Try
            ' Fills the screen's controls; the Find below depends on it.
            menu.PopulateForm()
            ' The one-off button is hidden in this version's screen; shown, it runs its handler as when it was offered.
            Dim bt = CType(menu.Controls.Find("btRecalcularVencimentos", True).Single(), Windows.Forms.Button)
            bt.Visible = True
            ' PerformClick raises Click only for a visible, enabled button, hence the line above.
            bt.PerformClick()
            Dim erros As List(Of MyOKMessageBox) = Nothing
            ' Polls up to 200 times with a 20 ms sleep, pumping messages so the progress window
            ' can finish and open the error box.
            For i = 1 To 200
                Windows.Forms.Application.DoEvents()
                erros = Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Where(Function(m) m.TituloMensagem = "ERROS").ToList()
                If erros.Any() Then Exit For
                Threading.Thread.Sleep(20)
            Next
            Assert.Contains(erros, Function(m) m.ConteudoMensagem.Contains("Auxílio não disponível"))
            ' The review window must not have opened after the failure.
            Assert.Empty(Windows.Forms.Application.OpenForms.OfType(Of JRecalculaVencimentos)())
        Finally
            ' Closes leftovers so later tests, which assert that no message box is open, start
            ' clear. ToList copies first because closing changes OpenForms.
            For Each f In Windows.Forms.Application.OpenForms.OfType(Of Windows.Forms.Form)().Where(Function(x) TypeOf x Is MyOKMessageBox OrElse TypeOf x Is JRecalculaVencimentos).ToList()
                f.Close()
            Next
            menu.Dispose()
            HttpContext.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Diversos » Exportação Dados as an Inovar user opens it: every sub-tab (MISI, IGEFE, IGEFE-SEPA, Município, EVVOTOR,
    ''' SIGA, SIOE, React) is offered and loads its screen when chosen, with no error shown; the MISI tab lists the working staff.
    ''' </summary>
    <Fact>
    Public Sub ExportacaoDados_CadaSeparadorCarrega()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Pessoal.Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Pessoal.Vars.Variaveis.CarregaVariaveisGlobais()
        ' Sets the active civil year to the program's year, the value the screens filter by.
        UserHelper.TipoUtilizadorProgramaInovar = True
        UserHelper.AnoCivilAtivoNaSessao = UserHelper.AnoCivilPrograma   ' as the window's header sets it
        ' Deleting first lets reruns insert the same key; the MISI grid must then show this
        ' worker.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 95302; INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (95302, 'Tiago Exportação', 9302)")
        ' Copied with ToList because closing removes forms from OpenForms.
        For Each m In Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next   ' left by earlier tests
        ' The host window gives the menu a parent and a size before PopulateForm lays it out.
        Dim janela As New Gizmox.WebGUI.Forms.Form With {.Size = New Drawing.Size(1200, 700)}
        Try
            Dim menu As New MenuExportacaoDados With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            janela.Controls.Add(menu)
            janela.Show()
            menu.PopulateForm()
            Dim separadores = CType(menu.Controls.Find("TabPExp", True)(0), Windows.Forms.TabControl)
            Dim paginas = separadores.TabPages.Cast(Of Windows.Forms.TabPage)().ToList()
            ' Both sides are sorted, so tab order does not matter, but the set must be exactly
            ' these eight.
            Assert.Equal({"TabReqFundos", "tabPessoalDocenteND", "TabPSepa", "TabPMunicipio", "TabPMunicipioEVVOTOR", "TabPMunicipioSIGA", "TabSIOE", "TabPReact"}.OrderBy(Function(x) x),
                         paginas.Select(Function(p) p.Name).OrderBy(Function(x) x))
            For Each p In paginas
                ' Selecting a tab raises its change handler; DoEvents lets that tab load before
                ' the next one.
                separadores.SelectedTab = p
                Windows.Forms.Application.DoEvents()
            Next
            ' No tab may have opened an error box while loading.
            Assert.Empty(Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)())
            Dim misi = menu.Controls.Find("MenuMisi1", True).OfType(Of MenuMISI)().Single()
            ' The second cell holds the name in the MISI grid.
            Assert.Contains(misi.Controls.OfType(Of Windows.Forms.DataGridView)().Single().Rows.Cast(Of Windows.Forms.DataGridViewRow)(), Function(r) CStr(r.Cells(1).Value) = "Tiago Exportação")
        Finally
            ' Closing the window, deleting the worker and clearing the context run even after a
            ' failed assertion.
            janela.Close()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 95302")
            HttpContext.Current = Nothing
        End Try
    End Sub

End Class

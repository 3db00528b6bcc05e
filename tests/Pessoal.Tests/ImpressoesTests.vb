Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports InovarMais.Core
Imports Pessoal
Imports UglyToad.PdfPig

''' <summary>The report bars' screens, from their button through the chooser to the file in the downloads folder.</summary>
<Collection("Sessao")>
Public Class ImpressoesTests

    ''' <summary>
    ''' Each test begins here: a fresh HTTP context replaces whatever an earlier test left in
    ''' HttpContext.Current, and the administrator signs in through frmLogin. The report screens
    ''' then read this signed-in session. A failed sign-in stops the test at once instead of failing
    ''' later at the report.
    ''' </summary>
    Private Shared Sub Entrar()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
    End Sub

    ''' <summary>
    ''' Finds the member as a property of any visibility and casts it with DirectCast, so a wrong T
    ''' throws InvalidCastException. Unlike InicioTests.Campo there is no fallback to fields: a name
    ''' that is not a property leaves GetProperty returning Nothing, and the call throws
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(ecra), T)
    End Function

    ''' <summary>The report button's click, as the user's.</summary>
    Private Shared Sub Clica(ecra As Object, nome As String)
        ' Runs the protected OnClick declared on System.Windows.Forms.Control against the named
        ' control through reflection. The control's Click handlers therefore run inside this call,
        ' before the test goes on to look for the chooser.
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    ''' <summary>The chooser the button opened.</summary>
    Private Shared Function Escolha(Of T As System.Windows.Forms.Form)() As T
        ' Last() takes the most recently opened form of type T, so an older chooser still open
        ' cannot be picked by mistake. It throws if none is open, so the preceding click must have
        ' opened the chooser.
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>The downloads folder of the settings, emptied of the file the report will send.</summary>
    Private Shared Function Ficheiro(nome As String) As String
        ' The PastaDownloads setting is resolved against the current directory and normalised by
        ' GetFullPath. The file is then deleted, so a PDF from an earlier run cannot satisfy the
        ' assertions that follow.
        Dim f = Path.Combine(Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"))), nome)
        If File.Exists(f) Then File.Delete(f)
        Return f
    End Function

    Private Shared Function TextoPdf(f As String) As String
        Using Doc = PdfDocument.Open(f)
            ' The text of all pages is joined and every space is removed. Assertions therefore
            ' search space-free strings: the record saved as "Ana " & marca is sought as "Ana" &
            ' marca.
            Return String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
        End Using
    End Function

    ''' <summary>A staff record as the staff screens save it; returns its key.</summary>
    Private Shared Function Funcionario(nome As String, docente As String, Optional cessacao As Object = Nothing, Optional nif As String = "") As Integer
        ' Numproc is fixed at 900, and LAST_INSERT_ID in the same batch returns the new key. When
        ' cessacao is Nothing, If(cessacao, DBNull.Value) sends DBNull, so Data_CessacaoFuncao
        ' stays NULL.
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc, NumContribuinte, Data_CessacaoFuncao) VALUES (@n, @d, 900, @nif, @c); SELECT LAST_INSERT_ID()",
                          SQL.Parameter("n", nome), SQL.Parameter("d", docente), SQL.Parameter("nif", nif), SQL.Parameter("c", If(cessacao, DBNull.Value))).Rows(0)(0))
    End Function

    ''' <summary>PE001 from its button: all schools, PDF; the teachers in office are listed, the others not, and the access log names them.</summary>
    <Fact>
    Public Sub PE01_RelacaoGeralProfessores_PdfComOsDocentes()
        Entrar()
        ' Six hex characters of a new GUID make the names unique to this run, so rows left by
        ' earlier runs cannot match or break the assertions.
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Three records: a teacher in office (Ana, who also has a NIF for the log check), a
        ' non-teacher (Eva), and a teacher whose office ended on 2020-01-01 (Rui). Only Ana is
        ' expected in the PDF.
        Dim pk = Funcionario("Ana " & marca, "S", nif:="123456789")
        Funcionario("Eva " & marca, "N")
        Funcionario("Rui " & marca, "S", New Date(2020, 1, 1))
        Dim pdf = Ficheiro("PE001.pdf")

        Clica(New PE01, "cmdReport")
        ' No print button is clicked. The file is read right after this line, so checking the PDF
        ' option is what has to produce PE001.pdf.
        Campo(Of Gizmox.WebGUI.Forms.RadioButton)(Escolha(Of EscolherDadosP001)(), "rbtPDF").Checked = True

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ana" & marca, texto)
        Assert.DoesNotContain("Eva" & marca, texto)
        Assert.DoesNotContain("Rui" & marca, texto)
        Assert.Contains("2026/2027", texto)
        ' FIND_IN_SET matches the key inside the comma-separated PKsTitulares. The highest
        ' PK_RGPD_Log, that is the newest row, is taken.
        Dim log = SQL.Q(SQL.BdItem.RGPD, "SELECT Vista, TitularesDados FROM RGPD_Log WHERE FIND_IN_SET(@pk, PKsTitulares) ORDER BY PK_RGPD_Log DESC LIMIT 1", SQL.Parameter("pk", pk))
        Assert.StartsWith("PE001-", CStr(log.Rows(0)("Vista")))
        ' The log names each data subject as the name followed by the NIF in parentheses.
        Assert.Contains("Ana " & marca & " (123456789)", CStr(log.Rows(0)("TitularesDados")))
    End Sub

    ''' <summary>PE077 from its button: the chosen teacher's seniority on 31 August of the school year, less the absences of a type that discounts seniority.</summary>
    <Fact>
    Public Sub PE077_ListaAntiguidade_DescontaFaltasDeAntiguidade()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Ana " & marca, "S")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Data_EntradaFuncaoPublica = '2020-09-01', DataEntradaEscola = '2025-09-01' WHERE PK_Pessoal = @pk", SQL.Parameter("pk", pk))
        ' The letter "T" plus the marker keeps this absence type distinct from any existing row.
        ' Its key links the discount row and the three absences below to it.
        Dim falta = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Faltas (Letra, Descr) VALUES (@l, 'Licença sem vencimento'); SELECT LAST_INSERT_ID()", SQL.Parameter("l", "T" & marca)).Rows(0)(0))
        ' AntigTotal = 1 on this type's row is what the expected figures rest on: each absence of
        ' the type within the period is taken off the total seniority.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Faltas_Desconta_TempoServico (Fk_Falta, AntigTotal, Antig30Mais) VALUES (@f, 1, 0)", SQL.Parameter("f", falta))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta) VALUES (@pk, @f, '2026-01-12'), (@pk, @f, '2026-01-13'), (@pk, @f, '2026-09-14')",
              SQL.Parameter("pk", pk), SQL.Parameter("f", falta))
        Dim pdf = Ficheiro("ListaAntiguidadeDocentes.pdf")

        Clica(New PE077, "cmdReport")
        Dim dlg = Escolha(Of EscolherFuncionariosAntiguidade)()
        Dim lista = Campo(Of Gizmox.WebGUI.Forms.CheckedListBox)(dlg, "LstPessoal")
        ' Single finds the index of the one item whose ID column equals the new key. It throws if
        ' the chooser lists the person zero times or more than once.
        lista.SetItemChecked(Enumerable.Range(0, lista.Items.Count).Single(Function(i) CInt(CType(lista.Items(i), DataRowView)("ID")) = pk), True)
        Clica(dlg, "BtImprimir")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ana" & marca, texto)
        ' 2020-09-01 to 2026-08-31 is 2191 days, the school 365; the two January absences count, the September one is later.
        Assert.Contains("2189", texto)
        Assert.Contains("363", texto)
    End Sub

    ''' <summary>PE042 from its button: the chosen staff member's salary of the school's active month, with its totals.</summary>
    <Fact>
    Public Sub PE42_VencimentosProcessados_PdfComOsTotais()
        Entrar()
        Dim servico As New InovarServices.Pessoal.UtilVencimentosService
        ' When school 1 has no active payroll year, March 2026 is inserted as the active month.
        ' The year and month are then read back through the service, so the salary row lands in
        ' the month the report uses.
        If servico.DaAnoActivoVencimento(1) = 0 Then SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (1, 2026, 3, 1)")
        Dim ano = servico.DaAnoActivoVencimento(1), mes = servico.DaMesActivoVencimento(1)
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Funcionario("Rita " & marca, "N")
        ' Distinct totals (987.65, 1111.11, 222.22, 888.89) let each figure be recognised in the
        ' PDF text.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, VencimentoBase, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) " &
              "VALUES (1, @pk, @a, @m, 111, 1, 987.65, 1111.11, 222.22, 888.89, NOW())", SQL.Parameter("pk", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        Dim pdf = Ficheiro("RelatorioVencimProcessados.pdf")

        Clica(New PE42, "cmdReport")
        Dim dlg = Escolha(Of EscolherFuncionarios)()
        Dim lista = Campo(Of Gizmox.WebGUI.Forms.CheckedListBox)(dlg, "LstPessoal")
        lista.SetItemChecked(Enumerable.Range(0, lista.Items.Count).Single(Function(i) CInt(CType(lista.Items(i), DataRowView)("ID")) = pk), True)
        Clica(dlg, "BtImprimir")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Rita" & marca, texto)
        ' Only the integer parts are sought, so the check does not depend on the decimal separator
        ' the report prints.
        For Each valor In {"987", "1111", "222", "888"}
            Assert.Contains(valor, texto)
        Next
    End Sub

    ''' <summary>PE046 from its button: the non-teaching staff of the bond chosen, not those of another bond nor teachers.</summary>
    <Fact>
    Public Sub PE046_PessoalNaoDocentePorVinculo()
        Entrar()
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim termo = Funcionario("Ivo " & marca, "N"), efetivo = Funcionario("Ema " & marca, "N"), docente = Funcionario("Rui " & marca, "S")
        ' IF gives bond 5 to Ema and bond 4 to Ivo and Rui. Rui shares Ivo's bond, so he must be
        ' left out for being a teacher, not for his bond.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Vinculo = IF(PK_Pessoal = @b, 5, 4) WHERE PK_Pessoal IN (@a, @b, @c)", SQL.Parameter("a", termo), SQL.Parameter("b", efetivo), SQL.Parameter("c", docente))
        Dim pdf = Ficheiro("PE046.pdf")

        Clica(New PE046, "cmdReport")
        Dim dlg = Escolha(Of EscolherVinculo)()
        ' Choosing bond 4 should list Ivo, leave out Ema (bond 5) and leave out Rui (a teacher).
        Campo(Of Gizmox.WebGUI.Forms.ComboBox)(dlg, "CmbVinculo").SelectedValue = 4
        Clica(dlg, "BtImprimir")

        Dim texto = TextoPdf(pdf)
        Assert.Contains("Ivo" & marca, texto)
        Assert.DoesNotContain("Ema" & marca, texto)
        Assert.DoesNotContain("Rui" & marca, texto)
    End Sub

End Class

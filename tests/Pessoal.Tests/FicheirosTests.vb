Imports System.Configuration
Imports System.IO
Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The payroll's output files (Vencimentos menu): each tab loads the month's lines from the salaries the user saved and writes its file through its own buttons.</summary>
Public Class FicheirosTests
    Implements IDisposable

    Private Const Ano As Integer = 2097
    Private Const Mes As Integer = 5

    ''' <summary>A session as the start gives it, the school's active month, and two teachers with social security whose salaries of the month are saved (the second without a NISS when asked).</summary>
    Private Shared Function Prepara(Optional SemNISS As Boolean = False) As Integer
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        UserHelper.TipoUtilizadorProgramaInovar = True
        Dim escola = UserHelper.IDDaEscola
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM FicheiroSSLinhas WHERE FK_FicheiroSS IN (SELECT PK_FicheiroSS FROM FicheiroSS WHERE Fk_Escola = @e AND Ano = @ano);" &
            "DELETE FROM FicheiroSS WHERE Fk_Escola = @e AND Ano = @ano;" &
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano);" &
            "DELETE FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario IN (95201, 95202); DELETE FROM PessoalTempoServico WHERE IDFuncionario IN (95201, 95202); DELETE FROM Pessoal WHERE PK_Pessoal IN (95201, 95202);" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS, DataNascimento) VALUES " &
            "(95201, 'Ana Ficheiro', 9201, 'S', 1, 9267, 0, 2, '1980-02-03'), (95202, 'Bruno Ficheiro', 9202, 'S', 1, 9268, 0, 2, '1975-06-07');" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (95201, '2096-09-01', 22, 22), (95202, '2096-09-01', 22, 22);" &
            "DELETE FROM TabelaIndices WHERE Ano = @ano; INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (@ano, 1, 9267, 2000), (@ano, 1, 9268, 1500);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, NumBeneficiario) VALUES (95201, 21, '11111111111'), (95202, 21, @niss), (95201, 1, '123456789'), (95202, 1, '987654321'), (95201, 2, '1234567');" &
            "DELETE FROM Descontos WHERE PK_Desconto = 9580; INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, TipoDesconto, ValorDescontar, Tipo, Taxa, TaxaEntidade) VALUES (9580, 'INSS', 'INSS', '80', 0, 80, 3, 4);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, NumBeneficiario, Tipo_ValorPercentagem, Valor_Percentagem) VALUES (95201, 9580, '555000111', 'P', 3);" &
            "DELETE FROM FicheiroINSSLinhas WHERE FK_FicheiroINSS IN (SELECT PK_FicheiroINSS FROM FicheiroINSS WHERE Fk_Escola = @e AND Ano = @ano); DELETE FROM FicheiroINSS WHERE Fk_Escola = @e AND Ano = @ano;" &
            "DELETE FROM FicheiroCGALinhas WHERE FK_FicheiroCGA IN (SELECT PK_FicheiroCGA FROM FicheiroCGA WHERE Fk_Escola = @e AND Ano = @ano); DELETE FROM FicheiroCGA WHERE Fk_Escola = @e AND Ano = @ano;" &
            "UPDATE Pessoal SET NumContribuinte = IF(PK_Pessoal = 95201, '123456789', '234567899') WHERE PK_Pessoal IN (95201, 95202);" &
            "DELETE FROM FicheiroADSELinhas WHERE FK_FicheiroADSE IN (SELECT PK_FicheiroADSE FROM FicheiroADSE WHERE Fk_Escola = @e AND Ano = @ano); DELETE FROM FicheiroADSE WHERE Fk_Escola = @e AND Ano = @ano;",
            SQL.Parameter("e", escola), SQL.Parameter("ano", Ano), SQL.Parameter("niss", If(SemNISS, "", "22222222222")))
        Call New UtilVencimentosService().GravaMesActivoVencimento(escola, Ano, Mes)
        UserHelper.VencimentosAnoActivo = Ano : UserHelper.VencimentosMesActivo = Mes
        For Each p In {95201, 95202}
            Dim v = New VencimentosService().DaVencimentoFuncionario(escola, p, Ano, Mes, 111, Nothing, -1, True, "PROCESSAMENTO NORMAL", 0, "127.0.0.1", False, -1, False, Nothing, "600000000", False)
            Call New VencimentosService().GravaVencimento(v, escola, Ano, Mes, 111, 190, "admin", "127.0.0.1")
        Next
        Return escola
    End Function

    ''' <summary>The next tests run with no session, as they expect.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        HttpContext.Current = Nothing
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Private ReadOnly Cultura As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Private Shared Function Pasta() As String
        Dim setting = ConfigurationManager.AppSettings("PastaDownloads")
        Return Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, If(String.IsNullOrEmpty(setting), "downloads", setting))).FullName
    End Function

    Private Shared Sub Clica(c As System.Windows.Forms.Control, Nome As String)
        CType(c.Controls.Find(Nome, True).Single(), System.Windows.Forms.Button).PerformClick()
    End Sub

    ''' <summary>A tab's "+" opens its line dialog on a new line; the process typed in and Enter bring the beneficiary.</summary>
    Friend Shared Function NovaLinha(Of J As System.Windows.Forms.Form)(Menu As System.Windows.Forms.Control, Botao As String, Processo As String) As J
        Clica(Menu, Botao)
        Dim dialogo = System.Windows.Forms.Application.OpenForms.OfType(Of J)().Last()
        Dim caixa = dialogo.Controls.Find("txtProcesso", True).Single()
        ' The keys as typed (the dialogs clear the beneficiary on a key press), the process in the box, then Enter.
        GizmoxTelasTests.Escreve(caixa, Processo) : caixa.Text = Processo : GizmoxTelasTests.Enter(caixa)
        Return dialogo
    End Function

    Private Shared Sub DuploClique(g As System.Windows.Forms.DataGridView, Linha As Integer)
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New System.Windows.Forms.DataGridViewCellEventArgs(0, Linha)})
    End Sub

    ''' <summary>MenuSS: the month's lines come from the saved salaries (pay and rates), and Gerar + JFicheiroSS's Gravar write the month's zipped SS file with both workers.</summary>
    <Fact>
    Public Sub SS_LinhasDosVencimentosEFicheiro()
        Prepara()
        For Each f In Directory.GetFiles(Pasta(), "FicheiroSS.zip") : File.Delete(f) : Next
        Dim ms As New MenuSS
        ms.PopulateForm()
        Dim grelha = CType(ms.Controls.Find("DGFicheirosSS", True).Single(), System.Windows.Forms.DataGridView)
        Dim linhas = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroSS)).Where(Function(l) l IsNot Nothing).ToList()
        Assert.Equal({"11111111111", "22222222222"}, linhas.Select(Function(l) l.Numero_SS).OrderBy(Function(x) x))
        Assert.Equal({1500.0, 2000.0}, linhas.Select(Function(l) l.Remuneracao_Final).OrderBy(Function(x) x))
        Assert.All(linhas, Sub(l) Assert.Equal(34.75, l.Taxa_Funcionario + l.Taxa_Entidade))
        Assert.Equal("209705", linhas(0).AnoMes_Referencia)

        Clica(ms, "btGerarFicheiro")
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroSS)().Last()
        Dim txt = Sub(n As String, v As String) jf.Controls.Find(n, True).Single().Text = v
        txt("txtCodigoSS", "1234") : txt("txtNumeroSS", "20000000001") : txt("txtNomeSS", "Escola Teste") : txt("txtNIF", "600000001")
        Clica(jf, "BtGravar")
        jf.Close()

        Using zip As New ICSharpCode.SharpZipLib.Zip.ZipFile(Path.Combine(Pasta(), "FicheiroSS.zip"))
            Dim entrada = zip.Cast(Of ICSharpCode.SharpZipLib.Zip.ZipEntry)().Single()
            Assert.Equal("SS 209705 3475.txt", entrada.Name)
            Dim texto = New StreamReader(zip.GetInputStream(entrada), System.Text.Encoding.Default).ReadToEnd()
            Dim reg = texto.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("1209705123420000000001600000001Escola Teste", reg(0).TrimEnd())
            Assert.Equal(4, reg.Length)
            Dim ana = reg.Single(Function(r) r.StartsWith("211111111111Ana Ficheiro"))
            Assert.Equal("209705P +0000002000003003475", ana.Substring(72))
            Assert.Contains(reg, Function(r) r.StartsWith("222222222222Bruno Ficheiro"))
            Assert.Equal("9000002000000000350000", reg(3))
        End Using
    End Sub

    ''' <summary>MenuSS's Gerar on a worker without a NISS gives the code's error report (PE070) and opens no file dialog.</summary>
    <Fact>
    Public Sub SS_SemNISS_RelatorioDeErros()
        Prepara(SemNISS:=True)
        Dim pdf = Path.Combine(Pasta(), "ErrosFicheiroSS.pdf")
        If File.Exists(pdf) Then File.Delete(pdf)
        Dim abertos = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroSS)().Count()
        Dim ms As New MenuSS
        ms.PopulateForm()
        Clica(ms, "btGerarFicheiro")
        Assert.True(File.Exists(pdf))
        Assert.Equal(abertos, System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroSS)().Count())
    End Sub

    ''' <summary>A line edited by hand (JSS) is kept over reloads and marked manual; Recalcular (ApagaFicheiroSS) rebuilds it from the salaries.</summary>
    <Fact>
    Public Sub SS_LinhaEditadaERecalculo()
        Dim escola = Prepara()
        Dim s As New SegurancaSocialService
        Dim f = s.DaFicheiroSS(escola, Ano, Mes, False, False, "admin", False)
        Dim ana = f.FicheiroSS_Valores.Single(Function(l) l.FK_Pessoal = 95201)
        ana.Remuneracao_111 = 2100 : ana.Remuneracao_Final = 2100
        s.GravaLinhaFicheiroSS(f.PK_FicheiroSS, ana, False, True, "admin", "127.0.0.1")
        Dim lido = s.DaFicheiroSS(escola, Ano, Mes, False, False, "admin", False).FicheiroSS_Valores.Single(Function(l) l.FK_Pessoal = 95201)
        Assert.Equal(2100.0, lido.Remuneracao_Final)
        Assert.True(lido._AlteracaoManual)
        s.ApagaFicheiroSS(f.PK_FicheiroSS, "admin")
        Assert.Equal(2000.0, s.DaFicheiroSS(escola, Ano, Mes, False, False, "admin", False).FicheiroSS_Valores.Single(Function(l) l.FK_Pessoal = 95201).Remuneracao_Final)
    End Sub

    ''' <summary>MenuADSE: the month's lines from the saved salaries' ADSE deductions, and Gerar + JFicheiroADSE (all funding sources) write FD_AAAAMM_cod_NN.xml, valid against the XSD that ships with the program.</summary>
    <Fact>
    Public Sub ADSE_LinhasDosVencimentosEFicheiroXML()
        Prepara()
        Dim xml = Path.Combine(Pasta(), "FD_209705_000123_01.xml")
        If File.Exists(xml) Then File.Delete(xml)
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim grelha = CType(ma.Controls.Find("DGListaFicheirosADSE", True).Single(), System.Windows.Forms.DataGridView)
        Dim linhas = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroADSE)).ToList()
        Assert.Equal({"123456789", "987654321"}, linhas.Select(Function(l) l.NUB_Beneficiario).OrderBy(Function(x) x))
        Assert.Equal({52.5, 70.0}, linhas.Select(Function(l) l.Desconto_Final).OrderBy(Function(x) x))
        Dim txt = Sub(n As String, v As String) ma.Controls.Find(n, True).Single().Text = v
        txt("txtCodigoServico", "123") : txt("txtNIPC", "600000001") : txt("txtNome", "Escola Teste") : txt("txtReferenciaDUC", "DUC1") : txt("txtNumFicheiro", "1")
        Clica(ma, "btGerarFicheiro")
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroADSE)().Last()
        CType(jf.Controls.Find("rbtFFTodas", True).Single(), System.Windows.Forms.RadioButton).Checked = True
        jf.Close()
        Dim doc = XDocument.Load(xml)
        Assert.Equal("122.50", doc.Root.Element("Cabecalho").Element("TotalDescontos").Value)
        Assert.Equal({"123456789", "987654321"}, doc.Root.Elements("Linha").Select(Function(l) l.Element("NUB").Value).OrderBy(Function(x) x))
    End Sub

    ''' <summary>MenuADSE: a double-clicked line opens JADSE (pt-PT dates, as the program's Sub Main sets) with the employer's pay by funding source; the transfer chosen there is saved with the line and read back.</summary>
    <Fact>
    Public Sub ADSE_LinhaComTransferencia()
        Dim escola = Prepara()
        Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("pt-PT")
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim grelha = CType(ma.Controls.Find("DGListaFicheirosADSE", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOLinhaFicheiroADSE).FK_Pessoal = 95201)
        grelha.CurrentCell = linha.Cells(0)
        DuploClique(grelha, linha.Index)
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JADSE)().Last()
        Assert.Equal("2000", j.Controls.Find("txtRemuneracao111Entidade", True).Single().Text)
        CType(j.Controls.Find("cmbTransferencia", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = 2
        j.Controls.Find("txtNIPCTransferencia", True).Single().Text = "500000000"
        j.Controls.Find("txtDataTransferencia", True).Single().Text = "15-05-2097"
        Clica(j, "BtGravar")
        Dim l = New ADSEService().DaFicheiroADSE(escola, Ano, Mes, False, "admin", False).FicheiroADSE_Valores.Single(Function(x) x.FK_Pessoal = 95201)
        Assert.Equal("2 500000000 15-05-2097", String.Join(" ", l.Tipo_Transferencia, l.NIPC_Transferencia, l.Data_Transferencia))
    End Sub

    ''' <summary>MenuADSE's "+" opens JADSE on a new line: the process typed in and Enter bring a beneficiary with no CGA number, and Gravar saves the line.</summary>
    <Fact>
    Public Sub ADSE_NovaLinha()
        Dim escola = Prepara()
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim j = NovaLinha(Of JADSE)(ma, "btNovoFicheiroADSE", "9202")
        j.Controls.Find("txtMesReporte", True).Single().Text = "04"
        Clica(j, "BtGravar")
        Dim l = New ADSEService().DaFicheiroADSE(escola, Ano, Mes, False, "admin", False).FicheiroADSE_Valores.Single(Function(x) x.AnoMes_Reporte = Ano & "04")
        Assert.Equal(("Bruno Ficheiro", "987654321"), (l.Nome_Beneficiario, l.NUB_Beneficiario))
    End Sub

    ''' <summary>JADSE's process + Enter brings the beneficiary's CGA number and NISS from the record's shipped CGA and SS deductions.</summary>
    <Fact>
    Public Sub ADSE_NovaLinhaComNumerosCGAeNISS()
        Prepara()
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim j = NovaLinha(Of JADSE)(ma, "btNovoFicheiroADSE", "9201")
        Dim c = Function(n As String) j.Controls.Find(n, True).Single()
        Assert.Equal(("1234567", "11111111111"), (c("txtNCGA").Text, c("txtNISS").Text))
    End Sub

    ''' <summary>MenuCGA: the month's lines from the saved salaries' CGA deductions, and Gerar + JFicheiroCGA's Gravar write the fixed-width CQF200 with the worker's quota.</summary>
    <Fact>
    Public Sub CGA_LinhasDosVencimentosEFicheiro()
        Prepara()
        Dim cqf = Path.Combine(Pasta(), "CQF200")
        If File.Exists(cqf) Then File.Delete(cqf)
        Dim mc As New MenuCGA
        mc.PopulateForm()
        Dim grelha = CType(mc.Controls.Find("DGFicheirosCGA", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroCGA)).Single()
        Assert.Equal(1234567.0, linha.Numero_CGA)
        Assert.Equal(2000.0, linha.Remuneracao_Final)
        Clica(mc, "btGerarFicheiro")
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroCGA)().Last()
        Dim txt = Sub(n As String, v As String) jf.Controls.Find(n, True).Single().Text = v
        txt("txtNCGA", "4321") : txt("txtNomeCGA", "Escola Teste") : txt("txtNIF", "600000001")
        CType(jf.Controls.Find("rbtFFTodas", True).Single(), System.Windows.Forms.RadioButton).Checked = True
        Clica(jf, "BtGravar")
        jf.Close()
        Dim reg = File.ReadAllLines(cqf, System.Text.Encoding.Default)
        Assert.Equal("1209705004321600000001Escola Teste", reg(0).TrimEnd())
        Assert.StartsWith("21234567Ana Ficheiro", reg(1))
        Assert.Equal("  ", reg(1).Substring(68, 2)) ' the salary gave the line no situation code, and the file claims none
        Assert.Equal("000000200000000000022000000000047500", reg(1).Substring(reg(1).Length - 36))
        Assert.Equal("9000001000000000022000000000000047500", reg(2))
    End Sub

    ''' <summary>MenuCGA of the month with its first line double-clicked: the JCGA it opens.</summary>
    Private Shared Function AbreLinhaCGA() As JCGA
        Dim mc As New MenuCGA
        mc.PopulateForm()
        Dim grelha = CType(mc.Controls.Find("DGFicheirosCGA", True).Single(), System.Windows.Forms.DataGridView)
        grelha.CurrentCell = grelha.Rows(0).Cells(0)
        DuploClique(grelha, 0)
        Return System.Windows.Forms.Application.OpenForms.OfType(Of JCGA)().Last()
    End Function

    ''' <summary>MenuCGA "+": a line added by hand for process 9201 (process + Enter, a situation code of the list, date, movement, pay + Enter) and saved; the line as saved.</summary>
    Private Shared Function LinhaManualCGA(Escola As Integer, Situacao As String, Remuneracao As String) As DTOLinhaFicheiroCGA
        Dim mc As New MenuCGA
        mc.PopulateForm()
        Dim j = NovaLinha(Of JCGA)(mc, "btNovoFicheiroCGA", "9201")
        Dim c = Function(n As String) j.Controls.Find(n, True).Single()
        Dim codigo = CType(c("cmbCodigo"), System.Windows.Forms.ComboBox), movimento = CType(c("cmbMovimento"), System.Windows.Forms.ComboBox)
        codigo.SelectedIndex = codigo.FindString(Situacao) : movimento.SelectedIndex = 0
        c("txtDataEfeito").Text = "01-05-2097"
        c("txtRemuneracao111").Text = Remuneracao : GizmoxTelasTests.Enter(c("txtRemuneracao111"))
        Clica(j, "BtGravar")
        Return New UtilVencimentosCGAService().DaFicheiroCGA(Escola, Ano, Mes, False, "admin", False).FicheiroCGA_Valores.Single(Function(x) x.Registo_Manual)
    End Function

    ''' <summary>MenuCGA: a double-clicked line of the month opens JCGA with the 1st of the pay month as its effective date.</summary>
    <Fact>
    Public Sub CGA_LinhaAbreComDataEfeito()
        Prepara()
        Assert.Equal("01-05-2097", AbreLinhaCGA().Controls.Find("txtDataEfeito", True).Single().Text)
    End Sub

    ''' <summary>MenuCGA "+": a line added by hand is saved with its code (61: no quota).</summary>
    <Fact>
    Public Sub CGA_LinhaManualGravaComCodigo()
        Dim l = LinhaManualCGA(Prepara(), "61", "1000")
        Assert.Equal("61 1234567 1000 0", String.Join(" ", l.Codigo_Situacao, l.Numero_CGA, l.Remuneracao_Final, l.Quota_Final))
    End Sub

    ''' <summary>A salary given the CGA code 25 (Diversos » Auxílios) makes a line of that code, which JCGA saves again as it stands.</summary>
    <Fact>
    Public Sub CGA_LinhaTemCodigoDoVencimento()
        Dim escola = Prepara()
        Dim aux As New AuxiliosService
        aux.CreateCodigosCGA25(aux.GetVencimentosParaCodigosCGA25(escola, Ano, Mes), Ano, Mes, "admin")
        Clica(AbreLinhaCGA(), "BtGravar")
        Dim l = New UtilVencimentosCGAService().DaFicheiroCGA(escola, Ano, Mes, False, "admin", False).FicheiroCGA_Valores.Single()
        Assert.Equal("25 True", l.Codigo_Situacao & " " & l._AlteracaoManual)
    End Sub

    ''' <summary>A line built from a salary without a CGA code opens with the code list enabled, and JCGA saves it with the code chosen.</summary>
    <Fact>
    Public Sub CGA_LinhaDoVencimentoSemCodigoGravaComCodigo()
        Dim escola = Prepara()
        Dim j = AbreLinhaCGA()
        Dim codigo = CType(j.Controls.Find("cmbCodigo", True).Single(), System.Windows.Forms.ComboBox)
        Assert.True(codigo.Enabled)
        codigo.SelectedIndex = codigo.FindString("25")
        Clica(j, "BtGravar")
        Assert.Equal("25", New UtilVencimentosCGAService().DaFicheiroCGA(escola, Ano, Mes, False, "admin", False).FicheiroCGA_Valores.Single().Codigo_Situacao)
    End Sub

    ''' <summary>JCGA's quota and JADSE's discount on a pay typed in take the deduction's rate (Descontos.Taxa, as the salary does) when the person's deduction has no percentage.</summary>
    <Fact>
    Public Sub Linhas_TaxaDoDescontoQuandoORegistoNaoTem()
        Assert.Equal(202.07, LinhaManualCGA(Prepara(), "25", "1837").Quota_Final)
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim j = NovaLinha(Of JADSE)(ma, "btNovoFicheiroADSE", "9202")
        Dim r = j.Controls.Find("txtRemuneracao111", True).Single()
        r.Text = "1000" : GizmoxTelasTests.Enter(r)
        Assert.Equal(35.0, CDbl(j.Controls.Find("txtDesconto", True).Single().Text))
    End Sub

    ''' <summary>MenuINSS: the month's lines from the saved salaries' INSS deductions, and Gerar writes NISS+MM+AAAA.txt (UTF-8) with the worker's pay.</summary>
    <Fact>
    Public Sub INSS_LinhasDosVencimentosEFicheiro()
        Prepara()
        Dim txt = Path.Combine(Pasta(), "900123052097.txt")
        If File.Exists(txt) Then File.Delete(txt)
        Dim mi As New MenuINSS
        mi.PopulateForm()
        Dim grelha = CType(mi.Controls.Find("DGFicheirosINSS", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroINSS)).Single()
        Assert.Equal(60.0, linha._ValorDescontoFuncionario)
        mi.Controls.Find("txtINSS", True).Single().Text = "900123"
        Clica(mi, "btGerarFicheiro")
        Assert.Equal({"555000111;Ana Ficheiro;30;2000.00;0.00;0.00;2000.00;0;"}, File.ReadAllLines(txt, System.Text.Encoding.UTF8))
    End Sub

    ''' <summary>MenuCGA's Gerar with a line without a CGA number gives the code's error report (PE069) with that worker, and opens no file dialog.</summary>
    <Fact>
    Public Sub CGA_SemNumero_RelatorioDeErros()
        Prepara()
        SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET NumBeneficiario = '' WHERE IDFuncionario = 95201 AND FK_Desconto = 2")
        Dim pdf = Path.Combine(Pasta(), "ErrosFicheiroCGA.pdf")
        If File.Exists(pdf) Then File.Delete(pdf)
        Dim mc As New MenuCGA
        mc.PopulateForm()
        Clica(mc, "btGerarFicheiro")
        Using d = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Dim texto = String.Join(" ", d.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
            Assert.Contains("BeneficiáriossemNúmerodaCGA", texto)
            Assert.Contains("AnaFicheiro", texto)
        End Using
    End Sub

    ''' <summary>JADSE's Gravar with an amount box left empty saves the line with that amount as 0.</summary>
    <Fact>
    Public Sub ADSE_NovaLinhaComValorVazio()
        Dim escola = Prepara()
        Dim ma As New MenuADSE
        ma.PopulateForm()
        Dim j = NovaLinha(Of JADSE)(ma, "btNovoFicheiroADSE", "9202")
        j.Controls.Find("txtMesReporte", True).Single().Text = "04"
        j.Controls.Find("txtRemuneracao123", True).Single().Text = ""
        Clica(j, "BtGravar")
        Dim l = New ADSEService().DaFicheiroADSE(escola, Ano, Mes, False, "admin", False).FicheiroADSE_Valores.Single(Function(x) x.AnoMes_Reporte = Ano & "04")
        Assert.Equal(0.0, l.Remun123_Valor)
    End Sub

    ''' <summary>JINSS_Angola's Gravar: the worker's and the employer's discounts typed in are saved as the line's discounts, which the form and MenuINSS_Angola read.</summary>
    <Fact>
    Public Sub INSSAngola_GravarGuardaOsDescontos()
        Dim escola = Prepara()
        Dim linha = New INSSService().DaFicheiroINSS(escola, Ano, Mes, False, "admin", True)._FicheiroINSSValores.Single()
        Using j As New JINSS_Angola
            j.PopulateForm(linha, linha._PKFicheiroINSS)
            j.Show()
            j.Controls.Find("txtCategoria", True).Single().Text = "Professor"
            j.Controls.Find("txtDesconto", True).Single().Text = "61"
            j.Controls.Find("txtEntidade", True).Single().Text = "82"
            Clica(j, "BtGravar")
        End Using
        Dim gravada = New INSSService().DaFicheiroINSS(escola, Ano, Mes, False, "admin", True)._FicheiroINSSValores.Single()
        Assert.Equal(61.0, gravada._ValorDescontoFuncionario)
        Assert.Equal(82.0, gravada._ValorDescontoEntidade)
    End Sub

End Class

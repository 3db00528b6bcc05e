Imports System.Configuration
Imports System.IO
Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

''' <summary>The Vencimentos menu's ADM and validator tabs (MenuADM, MenuValidacao).</summary>
Public Class FicheiroADMValidadorTests
    Implements IDisposable

    ''' <summary>
    ''' Prepara deletes all of the school's ADM files of this year, so each test starts with no
    ''' lines of its own.
    ''' </summary>
    Private Const Ano As Integer = 2096
    ''' <summary>
    ''' With Ano this gives 209604, used as each line's AnoMesReporte and in the expected file name
    ''' FD_209604_000321_01.xml.
    ''' </summary>
    Private Const Mes As Integer = 4

    ''' <summary>A session as the start gives it, the school's active month, and the ADM file of the month emptied.</summary>
    Private Shared Function Prepara() As Integer
        ' Each test gets a fresh context, which Dispose clears. The user name goes into the
        ' session before the profile access and global variables are loaded on it.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        UserHelper.TipoUtilizadorProgramaInovar = True
        Dim escola = UserHelper.IDDaEscola
        ' Lines are deleted before the files they point to through FK_FicheiroADM. The school's Nc
        ' is filled only when null or empty, so the file header always has a NIF to carry.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM FicheiroADMLinhas WHERE FK_FicheiroADM IN (SELECT PK_FicheiroADM FROM FicheiroADM WHERE Fk_Escola = @e AND Ano = @ano); DELETE FROM FicheiroADM WHERE Fk_Escola = @e AND Ano = @ano;" &
            "UPDATE Escola SET Nc = '600000001' WHERE PK_Escola = @e AND COALESCE(Nc, '') = '';", SQL.Parameter("e", escola), SQL.Parameter("ano", Ano))
        ' Reloaded so UserHelper sees the Nc just written; ADM_FicheiroComNIFDaEscolaGravadoDepois
        ' reads it through UserHelper.EscolaNIFEscola.
        Variaveis.CarregaVariaveisGlobais()
        ' The active month is saved in the database and also set on UserHelper, so forms opened
        ' afterwards work on April 2096.
        Call New UtilVencimentosService().GravaMesActivoVencimento(escola, Ano, Mes)
        UserHelper.VencimentosAnoActivo = Ano : UserHelper.VencimentosMesActivo = Mes
        Return escola
    End Function

    ''' <summary>
    ''' xUnit makes a new instance per test and disposes it afterwards, so no context carries over
    ''' between tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        HttpContext.Current = Nothing
    End Sub

    ''' <summary>
    ''' Uses the PastaDownloads setting, or downloads when that setting is missing or empty, under
    ''' the current directory. CreateDirectory also returns a folder that already exists, so
    ''' repeated calls don't fail.
    ''' </summary>
    Private Shared Function Pasta() As String
        Dim setting = ConfigurationManager.AppSettings("PastaDownloads")
        Return Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, If(String.IsNullOrEmpty(setting), "downloads", setting))).FullName
    End Function

    ''' <summary>
    ''' Builds a line for person 1 in April 2096, funding source 111, with a remuneration of 1000.
    ''' Desconto fills both the 111 deduction and the final deduction.
    ''' </summary>
    Private Shared Function Linha(Nome As String, NUB As String, NIF As String, Mov As Integer, Desconto As Double) As DTOLinhaFicheiroADM
        Return New DTOLinhaFicheiroADM With {._FKPessoal = 1, ._NumeroProcesso = 1, ._NomeBeneficiario = Nome, ._NUBBeneficiario = NUB, ._NIFBeneficiario = NIF, ._AnoMesReporte = Ano & "04",
                                             ._TipoMovimento = Mov, ._FonteFinanciamento = "111", ._Remun111Valor = 1000, ._RemuneracaoFinal = 1000, ._Desconto111Valor = Desconto, ._DescontoFinal = Desconto}
    End Function

    ''' <summary>MenuADM's Nova Linha: a beneficiary typed into JADM and saved.</summary>
    Private Shared Sub NovaLinha(ma As MenuADM)
        ' Find searches nested containers too; Single fails the test if the name is missing or
        ' appears twice.
        CType(ma.Controls.Find("btNovoFicheiroADM", True).Single(), System.Windows.Forms.Button).PerformClick()
        ' Last picks the JADM the click has just opened.
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JADM)().Last()
        Dim txt = Sub(n As String, v As String) j.Controls.Find(n, True).Single().Text = v
        txt("txtProcesso", "1") : txt("txtNome", "Carla ADM") : txt("txtNIF", "123456789") : txt("txtNUB", "555666777") : txt("txtDesconto111", "20") : txt("txtDesconto", "20")
        ' Movement type 0, the same as the ordinary line in ADM_LinhasEFicheiroXML.
        CType(j.Controls.Find("cmbTipoMovimento", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = 0
        CType(j.Controls.Find("BtGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
    End Sub

    ''' <summary>MenuADM: the month's saved lines are listed, and Gerar + JFicheiroADM (all funding sources) write FD_AAAAMM_cod_NN.xml, valid against the shipped XSD,
    ''' with the movement-9 line subtracted from the total.</summary>
    <Fact>
    Public Sub ADM_LinhasEFicheiroXML()
        Dim escola = Prepara()
        Dim s As New ADMService
        Dim F = s.DaFicheiroADM(escola, Ano, Mes)
        ' The lines below are saved under F._PKFicheiroADM, so the month's file record is saved
        ' first.
        s.GravaRegistoFicheiroADM(escola, F, "admin")
        s.GravaLinhaFicheiroADM(F._PKFicheiroADM, Linha("Ana ADM", "123456789", "123456789", 0, 35), False, "admin")
        ' A movement-9 line with a deduction of 10, so the header total is 35 − 10 = 25.00.
        s.GravaLinhaFicheiroADM(F._PKFicheiroADM, Linha("Bruno ADM", "987654321", "234567899", 9, 10), False, "admin")
        Dim xml = Path.Combine(Pasta(), "FD_209604_000321_01.xml")
        ' Deleted beforehand so the asserts read only what this run writes.
        If File.Exists(xml) Then File.Delete(xml)
        Dim ma As New MenuADM
        ma.PopulateForm()
        Dim grelha = CType(ma.Controls.Find("DGListaFicheirosADM", True).Single(), System.Windows.Forms.DataGridView)
        ' Each row carries its line in Tag. The numbers are sorted so the grid's order doesn't
        ' matter.
        Assert.Equal({"123456789", "987654321"}, grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroADM)._NUBBeneficiario).OrderBy(Function(x) x))
        ' The service code goes into the file name, and the last assert checks that it is also
        ' saved on the month's file.
        ma.Controls.Find("txtCodigoServico", True).Single().Text = "000321"
        CType(ma.Controls.Find("btGerarFicheiro", True).Single(), System.Windows.Forms.Button).PerformClick()
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroADM)().Last()
        ' The XML is loaded only after the dialog closes, so by then choosing all funding sources
        ' has produced the file.
        CType(jf.Controls.Find("rbtFFTodas", True).Single(), System.Windows.Forms.RadioButton).Checked = True
        jf.Close()
        Dim doc = XDocument.Load(xml)
        Assert.Equal("25.00", doc.Root.Element("Cabecalho").Element("TotalDescontos").Value)
        ' Both lines are written, the movement-9 one included, even though its deduction is
        ' subtracted.
        Assert.Equal(2, doc.Root.Elements("Linha").Count())
        Assert.Equal("000321", s.DaFicheiroADM(escola, Ano, Mes)._CodigoServico)
    End Sub

    ''' <summary>MenuADM's Nova Linha opens JADM on a line of the month; its Gravar saves the beneficiary typed in as a manual line.</summary>
    <Fact>
    Public Sub ADM_NovaLinha()
        Dim escola = Prepara()
        Dim ma As New MenuADM
        ma.PopulateForm()
        NovaLinha(ma)
        ' Prepara emptied the month, so the only line is the one typed in. Its AnoMesReporte comes
        ' from the active month and _RegistoManual marks it as typed.
        Dim l = Assert.Single(New ADMService().DaFicheiroADM(escola, Ano, Mes)._FicheiroADMValores)
        Assert.Equal(("Carla ADM", "209604", 20.0, True), (l._NomeBeneficiario, l._AnoMesReporte, l._DescontoFinal, l._RegistoManual))
    End Sub

    ''' <summary>JADM's process + Enter takes the number and rate of the person's ADM deduction (its rate when the record gives none), not the ADSE ones; Gravar saves the amounts it computed and gives the number to the ADM deduction alone.</summary>
    <Fact>
    Public Sub ADM_NovaLinhaComNumeroETaxaDoADM()
        Dim escola = Prepara()
        ' Deletes before inserting, so reruns don't collide on keys. Person 95402 has two
        ' beneficiary numbers: 111111111 on deduction 1 and 222222222 on the ADM deduction 9591,
        ' whose rate is 3.5.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalDescontos WHERE IDFuncionario = 95402; DELETE FROM Pessoal WHERE PK_Pessoal = 95402; DELETE FROM Descontos WHERE PK_Desconto = 9591;" &
            "INSERT INTO Descontos (PK_Desconto, Desconto, Descricao, Tipo, Taxa) VALUES (9591, 'ADM', 'Assistência na Doença aos Militares', 3, 3.5);" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, NumContribuinte) VALUES (95402, 'Diana ADM', 9412, 'N', '234567899');" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto, NumBeneficiario) VALUES (95402, 1, '111111111'), (95402, 9591, '222222222')")
        Dim ma As New MenuADM
        ma.PopulateForm()
        ' Opens JADM from MenuADM and fills the process number 9412 of the person inserted above.
        Dim j = FicheirosTests.NovaLinha(Of JADM)(ma, "btNovoFicheiroADM", "9412")
        Dim r = j.Controls.Find("txtRemuneracao111", True).Single()
        ' Enter on a remuneration of 1000 computes the deduction at the ADM rate: 1000 × 3.5 / 100
        ' = 35.
        r.Text = "1000" : GizmoxTelasTests.Enter(r)
        CType(j.Controls.Find("BtGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
        Dim l = Assert.Single(New ADMService().DaFicheiroADM(escola, Ano, Mes)._FicheiroADMValores)
        ' The 9-digit number 222222222 is saved padded with zeros to 13 characters, giving
        ' 0000222222222.
        Assert.Equal(("0000222222222", 1000.0, 35.0), (l._NUBBeneficiario, l._RemuneracaoFinal, l._DescontoFinal))
        ' The number saved goes to the ADM deduction; the ADSE one keeps its own.
        Assert.Equal("111111111 0000222222222", String.Join(" ", SQL.Q(SQL.BdItem.Pessoal, "SELECT NumBeneficiario FROM PessoalDescontos WHERE IDFuncionario = 95402 ORDER BY FK_Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow)().Select(Function(x) x(0))))
    End Sub

    ''' <summary>MenuADM: a line typed in before the school had a NIF; once the school's NIF is saved, Gerar heads the file with it.</summary>
    <Fact>
    Public Sub ADM_FicheiroComNIFDaEscolaGravadoDepois()
        Dim escola = Prepara()
        ' Keeps the NIF Prepara ensured, so it can be restored after the line is typed with the
        ' school's Nc cleared.
        Dim nif = UserHelper.EscolaNIFEscola
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET Nc = NULL WHERE PK_Escola = @e", SQL.Parameter("e", escola))
        Variaveis.CarregaVariaveisGlobais()
        Dim ma As New MenuADM
        ma.PopulateForm()
        NovaLinha(ma)
        ' The NIF is restored and reloaded only after the line is saved, so the header must take
        ' it when Gerar runs, not when the line was typed.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET Nc = @n WHERE PK_Escola = @e", SQL.Parameter("n", nif), SQL.Parameter("e", escola))
        Variaveis.CarregaVariaveisGlobais()
        Dim xml = Path.Combine(Pasta(), "FD_209604_000321_01.xml")
        If File.Exists(xml) Then File.Delete(xml)
        ma.Controls.Find("txtCodigoServico", True).Single().Text = "000321"
        CType(ma.Controls.Find("btGerarFicheiro", True).Single(), System.Windows.Forms.Button).PerformClick()
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroADM)().Last()
        CType(jf.Controls.Find("rbtFFTodas", True).Single(), System.Windows.Forms.RadioButton).Checked = True
        jf.Close()
        Assert.Equal(nif, XDocument.Load(xml).Root.Element("Cabecalho").Element("NIPC").Value)
    End Sub

    ''' <summary>MenuADM: a line whose NIF the XSD refuses leaves no file.</summary>
    <Fact>
    Public Sub ADM_FicheiroInvalidoNaoFica()
        Dim escola = Prepara()
        Dim s As New ADMService
        Dim F = s.DaFicheiroADM(escola, Ano, Mes)
        s.GravaRegistoFicheiroADM(escola, F, "admin")
        ' This line differs from ADM_LinhasEFicheiroXML's Ana line only in its NIF, 012345678.
        s.GravaLinhaFicheiroADM(F._PKFicheiroADM, Linha("Ana ADM", "123456789", "012345678", 0, 35), False, "admin")
        Dim xml = Path.Combine(Pasta(), "FD_209604_000321_01.xml")
        If File.Exists(xml) Then File.Delete(xml)
        Dim ma As New MenuADM
        ma.PopulateForm()
        ma.Controls.Find("txtCodigoServico", True).Single().Text = "000321"
        CType(ma.Controls.Find("btGerarFicheiro", True).Single(), System.Windows.Forms.Button).PerformClick()
        Dim jf = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroADM)().Last()
        CType(jf.Controls.Find("rbtFFTodas", True).Single(), System.Windows.Forms.RadioButton).Checked = True
        jf.Close()
        ' The name was deleted beforehand, so its absence shows that Gerar left nothing behind.
        Assert.False(File.Exists(xml))
    End Sub

    ''' <summary>MenuValidacao: the chosen month's saved salaries reach the transfers tab, one per worker and funding source, with their totals.</summary>
    <Fact>
    Public Sub Validador_VencimentosDoMes()
        Dim escola = Prepara()
        ' Three salaries for person 95401: April under source 111 (1500 to receive), April under
        ' 123 (250), and May under 111 (9). The May one must not appear.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano; DELETE FROM Pessoal WHERE PK_Pessoal = 95401;" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente) VALUES (95401, 'Carla Validador', 9401, 'S');" &
            "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES " &
            "(@e, 95401, @ano, @mes, 111, 190, 2000, 500, 1500, NOW()), (@e, 95401, @ano, @mes, 123, 190, 300, 50, 250, NOW()), (@e, 95401, @ano, @mes + 1, 111, 190, 9, 9, 9, NOW());",
            SQL.Parameter("e", escola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
        Dim mv As New MenuValidacao
        mv.PopulateForm()
        ' First is used here, so another control of the same name wouldn't fail the lookup.
        Dim grelha = CType(mv.Controls.Find("DGFuncionarios", True).First(), System.Windows.Forms.DataGridView)
        ' Sorted by net pay, so source 123's 250 comes before source 111's 1500. May's 9 is absent
        ' because only the chosen month is read.
        Dim linhas = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOValidadorDadosFunc)).OrderBy(Function(l) l.Valor_Receber).ToList()
        Assert.Equal({250.0, 1500.0}, linhas.Select(Function(l) l.Valor_Receber))
        ' Numero_Processo comes from the inserted Numproc 9401, on both funding-source lines.
        Assert.All(linhas, Sub(l) Assert.Equal(9401, l.Numero_Processo))
    End Sub

End Class

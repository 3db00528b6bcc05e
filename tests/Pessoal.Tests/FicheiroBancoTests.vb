Imports System.Configuration
Imports System.IO
Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The Vencimentos tabs of the bank transfers: the month's lines from the salaries the user saved and the files made from them.</summary>
Public Class FicheiroBancoTests
    Implements IDisposable

    ' Before the June-2023 password of mainland schools.
    Private Const Ano As Integer = 2022
    ''' <summary>
    ''' With Ano this gives the file names SEPAMaio2022.xml and DGT_01052022.txt used below.
    ''' </summary>
    Private Const Mes As Integer = 5

    ''' <summary>A session as the start gives it, the school's active month, and two teachers with bank accounts whose salaries of the month are saved.</summary>
    Private Shared Function Prepara(Optional IBANBruno As String = "PT50003300000000000000251") As Integer
        ' The same start as the ADM tests: a fresh context, the user in the session, then the
        ' profile and global loads.
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        UserHelper.TipoUtilizadorProgramaInovar = True
        Dim escola = UserHelper.IDDaEscola
        ' Deletes children before parents: bank lines, then salary allowances and deductions, then
        ' salaries, then the staff rows. Index 9367 is worth 2000 and 9368 is worth 1500, which
        ' the grid shows as each teacher's Valor_Abonos. Bruno's IBAN is a parameter so that one
        ' test can give a wrong one.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM LinhaFicheiroBanco WHERE FK_FicheiroBanco IN (SELECT PK_FicheiroBanco FROM FicheiroBanco WHERE FK_Escola = @e AND Ano_Ficheiro = @ano); DELETE FROM FicheiroBanco WHERE FK_Escola = @e AND Ano_Ficheiro = @ano;" &
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano);" &
            "DELETE FROM Vencimentos WHERE FK_Escola = @e AND Ano = @ano;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario IN (95301, 95302); DELETE FROM PessoalTempoServico WHERE IDFuncionario IN (95301, 95302); DELETE FROM Pessoal WHERE PK_Pessoal IN (95301, 95302);" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS, DataNascimento, NIB, IBAN, Codigo_SWIFT) VALUES " &
            "(95301, 'Ana Banco', 9301, 'S', 1, 9367, 0, 2, '1980-02-03', '003500000000000000133', 'PT50003500000000000000133', 'CGDIPTPL'), (95302, 'Bruno Banco', 9302, 'S', 1, 9368, 0, 2, '1975-06-07', '003300000000000000251', @iban, 'BCOMPTPL');" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (95301, '2021-09-01', 22, 22), (95302, '2021-09-01', 22, 22);" &
            "DELETE FROM TabelaIndices WHERE Ano = @ano AND Indice IN (9367, 9368); INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (@ano, 1, 9367, 2000), (@ano, 1, 9368, 1500);",
            SQL.Parameter("e", escola), SQL.Parameter("ano", Ano), SQL.Parameter("iban", IBANBruno))
        ' Set before the salaries are computed and saved, so both database and UserHelper point at
        ' May 2022.
        Call New UtilVencimentosService().GravaMesActivoVencimento(escola, Ano, Mes)
        UserHelper.VencimentosAnoActivo = Ano : UserHelper.VencimentosMesActivo = Mes
        ' Computes and saves each teacher's salary for source 111 under activity 190; MenuBanco
        ' then builds its lines from these saved salaries.
        For Each p In {95301, 95302}
            Dim v = New VencimentosService().DaVencimentoFuncionario(escola, p, Ano, Mes, 111, Nothing, -1, True, "PROCESSAMENTO NORMAL", 0, "127.0.0.1", False, -1, False, Nothing, "600000000", False)
            Call New VencimentosService().GravaVencimento(v, escola, Ano, Mes, 111, 190, "admin", "127.0.0.1")
        Next
        Return escola
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        HttpContext.Current = Nothing
    End Sub

    Private Shared Function Pasta() As String
        Dim setting = ConfigurationManager.AppSettings("PastaDownloads")
        Return Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, If(String.IsNullOrEmpty(setting), "downloads", setting))).FullName
    End Function

    ''' <summary>
    ''' Prepara runs before MenuBanco is built, so PopulateForm finds the saved salaries. The
    ''' school's reference, NIB, IBAN and SWIFT are then typed in, and source 111 is checked.
    ''' </summary>
    Private Shared Function Abre(Optional IBANBruno As String = "PT50003300000000000000251") As MenuBanco
        Prepara(IBANBruno)
        Dim mb As New MenuBanco
        mb.PopulateForm()
        Dim txt = Sub(n As String, v As String) mb.Controls.Find(n, True).Single().Text = v
        txt("txtReferenciaEscola", "ESCOLA TESTE") : txt("txtNIBEscola", "003500000000000000999") : txt("txtIban", "PT50003500000000000000999") : txt("txtSwift", "CGDIPTPL")
        CType(mb.Controls.Find("chkFF111", True).Single(), System.Windows.Forms.CheckBox).Checked = True
        Return mb
    End Function

    ''' <summary>
    ''' The tests use file type 5 for SEPA and 7 for DGT.
    ''' </summary>
    Private Shared Sub Gera(mb As MenuBanco, Tipo As Integer)
        CType(mb.Controls.Find("cmbTipoFicheiro", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = Tipo
        CType(mb.Controls.Find("btGerarFicheiro", True).Single(), System.Windows.Forms.Button).PerformClick()
    End Sub

    ''' <summary>MenuBanco: the month's lines come from the saved salaries (net pay, account, bank), and Gerar as SEPA writes the pain.001 XML with both transfers, valid against the shipped XSD.</summary>
    <Fact>
    Public Sub Banco_LinhasDosVencimentosEFicheiroSEPA()
        Dim xml = Path.Combine(Pasta(), "SEPAMaio2022.xml")
        If File.Exists(xml) Then File.Delete(xml)
        Dim mb = Abre()
        Dim grelha = CType(mb.Controls.Find("DGBancos", True).Single(), System.Windows.Forms.DataGridView)
        ' Rows whose Tag holds no line are left out. Sorting by name gives Ana, then Bruno, for
        ' the paired asserts below.
        Dim linhas = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroBanco)).Where(Function(l) l IsNot Nothing).OrderBy(Function(l) l.Nome_Funcionario).ToList()
        Assert.Equal({"Ana Banco", "Bruno Banco"}, linhas.Select(Function(l) l.Nome_Funcionario))
        ' Each bank code equals the first four digits of that teacher's NIB: 0035 for Ana and 0033
        ' for Bruno.
        Assert.Equal({"0035", "0033"}, linhas.Select(Function(l) l.Codigo_Banco))
        Assert.Equal({2000.0, 1500.0}, linhas.Select(Function(l) l.Valor_Abonos))
        ' Net pay is checked as allowances minus deductions, to 2 decimal places.
        Assert.All(linhas, Sub(l) Assert.Equal(l.Valor_Abonos - l.Valor_Descontos, l.Valor_Receber, 2))

        Gera(mb, 5)
        Dim doc = XDocument.Load(xml)
        Dim ns As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"
        ' The IBANs are read in document order from the pain.001 namespace: Ana's first, then
        ' Bruno's.
        Assert.Equal({"PT50003500000000000000133", "PT50003300000000000000251"}, doc.Descendants(ns + "CdtrAcct").Select(Function(x) x.Value))
        ' CtrlSum must equal the sum of the grid's net pays, written with two decimals and a point
        ' separator.
        Assert.Equal(linhas.Sum(Function(l) l.Valor_Receber).ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), doc.Descendants(ns + "GrpHdr").Elements(ns + "CtrlSum").Single().Value)
    End Sub

    ''' <summary>Gerar as DGT and JFicheiroDGT's Gravar write DGT_01MMAAAA.txt as on the code's host: no byte order mark, CRLF lines, the header ending in the file number and branch.</summary>
    <Fact>
    Public Sub Banco_FicheiroDGT()
        ' The name is built as 01, then month 05, then year 2022.
        Dim txt = Path.Combine(Pasta(), "DGT_01052022.txt")
        If File.Exists(txt) Then File.Delete(txt)
        Gera(Abre(), 7)
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JFicheiroDGT)().Last()
        ' All four dialog fields get 12, so the header's tail can be checked against known text.
        For Each c In {"txtCodigoDGT", "txtNumero", "txtBalcao", "txtContaEmissora"} : j.Controls.Find(c, True).Single().Text = "12" : Next
        CType(j.Controls.Find("BtGravar", True).Single(), System.Windows.Forms.Button).PerformClick()
        ' Read as code page 1252. A byte order mark would decode to extra characters before the
        ' first 1, which would fail the record-type check.
        Dim texto = System.Text.Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(txt))
        Dim reg = texto.Split({vbCrLf}, StringSplitOptions.None)
        ' One header (1), one detail line per teacher (2), a trailer (9), then an empty piece
        ' because the file ends with CRLF.
        Assert.Equal({"1", "2", "2", "9", ""}, reg.Select(Function(r) Left(r, 1)))
        Assert.StartsWith("1078112 ", reg(0))
        ' Number and branch were both typed as 12; the header ends with them as 120012.
        Assert.EndsWith("120012", reg(0))
        ' Once every CRLF is removed no bare LF is left, so each line break is CRLF.
        Assert.DoesNotContain(vbLf, texto.Replace(vbCrLf, ""))
    End Sub

    ''' <summary>A wrong IBAN fails the XSD: the errors are shown and no SEPA file is left.</summary>
    <Fact>
    Public Sub Banco_IBANErrado_SemFicheiro()
        Dim xml = Path.Combine(Pasta(), "SEPAMaio2022.xml")
        If File.Exists(xml) Then File.Delete(xml)
        ' PT5X0033 is given as Bruno's IBAN before the salaries are saved, so it reaches the SEPA
        ' file.
        Dim mb = Abre("PT5X0033")
        Gera(mb, 5)
        ' The file was deleted beforehand, so its absence shows that the failed validation left
        ' nothing.
        Assert.False(File.Exists(xml))
    End Sub

    ''' <summary>The line of 95301 double-clicked in MenuBanco's grid: the JVencBanco it opens.</summary>
    Private Shared Function AbreLinha(mb As MenuBanco) As JVencBanco
        Dim grelha = CType(mb.Controls.Find("DGBancos", True).Single(), System.Windows.Forms.DataGridView)
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, DTOLinhaFicheiroBanco).FK_Pessoal = 95301)
        ' The current cell is set on Ana's row before the private double-click handler is called
        ' through reflection with Gizmox's event arguments.
        grelha.CurrentCell = linha.Cells(0)
        GetType(MenuBanco).GetMethod("DGBancos_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mb, {grelha, New Gizmox.WebGUI.Forms.DataGridViewCellEventArgs(0, linha.Index)})
        ' Last picks the JVencBanco the handler has just opened.
        Return System.Windows.Forms.Application.OpenForms.OfType(Of JVencBanco)().Last()
    End Function

    ''' <summary>A line double-clicked in MenuBanco opens JVencBanco; its Gravar saves the new NIB and IBAN (another bank's) on the month's file and on the staff member, and the grid shows the line under its new bank.</summary>
    <Fact>
    Public Sub Banco_LinhaEditadaNoJVencBanco()
        Dim mb = Abre()
        Dim grelha = CType(mb.Controls.Find("DGBancos", True).Single(), System.Windows.Forms.DataGridView)
        Dim j = AbreLinha(mb)
        ' A NIB and IBAN of bank 0036, unlike Ana's 0035.
        j.Controls.Find("txtNIB", True).Single().Text = "003600000000000000777"
        j.Controls.Find("txtIban", True).Single().Text = "PT50003600000000000000777"
        CType(j.Controls.Find("BtGravar", True).Single(), System.Windows.Forms.Button).PerformClick()

        ' The same grid is read again after Gravar, so it must already show the changed line.
        Dim ana = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) CType(r.Tag, DTOLinhaFicheiroBanco)).Single(Function(l) l.FK_Pessoal = 95301)
        Assert.Equal({"PT50003600000000000000777", "0036", "Caixa Económica Montepio Geral"}, {ana._IBANFuncionario, ana.Codigo_Banco, ana.Nome_Banco})
        Dim f = New BancosService().DaFicheiroBanco(UserHelper.IDDaEscola, Ano, Mes, True, Nothing, "admin")
        Dim gravada = f.Lista_Vencimentos.Single(Function(l) l.FK_Pessoal = 95301)
        Assert.Equal({"PT50003600000000000000777", "0036"}, {gravada._IBANFuncionario, gravada.Codigo_Banco})
        ' The edit replaces Ana's line on the saved file instead of adding one, so there are still
        ' two lines.
        Assert.Equal(2, f.Lista_Vencimentos.Count)
        ' Gravar also writes the IBAN onto the staff record itself.
        Assert.Equal("PT50003600000000000000777", SQL.Q(SQL.BdItem.Pessoal, "SELECT IBAN FROM Pessoal WHERE PK_Pessoal = 95301").Rows(0)(0))
    End Sub

    ''' <summary>JVencBanco: Enter in the 123 Abonos and Descontos fields computes Receber 123 and keeps a Receber 111 typed by hand.</summary>
    <Fact>
    Public Sub Banco_Enter123MantemReceber111()
        Dim mb = Abre()
        Dim j = AbreLinha(mb)
        Dim campo = Function(n As String) j.Controls.Find(n, True).Single()
        ' OnKeyDown is protected, so it is called through reflection to send Enter without a
        ' keyboard.
        Dim enter = Sub(n As String) GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(campo(n), {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        ' Receber 111 is typed before the Enters, so both asserts check that they leave it at 999.
        campo("txtReceber111").Text = "999"
        campo("txtAbonos123").Text = "300"
        enter("txtAbonos123")
        ' Allowances of 300 and no deductions yet give 300 to receive; adding 50 of deductions
        ' gives 250.
        Assert.Equal(("999", 300.0), (campo("txtReceber111").Text, CDbl(campo("txtReceber123").Text)))
        campo("txtDescontos123").Text = "50"
        enter("txtDescontos123")
        Assert.Equal(("999", 250.0), (campo("txtReceber111").Text, CDbl(campo("txtReceber123").Text)))
        ' Gravar isn't pressed here, so the dialog is disposed by hand.
        j.Dispose()
    End Sub

End Class

Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DocumentFormat.OpenXml.Packaging
Imports InovarMais.Core
Imports UglyToad.PdfPig
Imports WinForms = System.Windows.Forms

<Collection("Sessao")>
Public Class ReportsTests

    ''' <summary>PE01 fills its report so: logos and school in the header, the rows, formulas in the report and its footer.</summary>
    Private Shared Function Pe001() As ReportDocument
        Dim Linhas As New DataTable
        Linhas.Columns.Add("Nome", GetType(String))
        Linhas.Columns.Add("Grupo", GetType(Integer))
        Linhas.Rows.Add("Maria Antunes", 110)
        Linhas.Rows.Add("José Carvalho", 520)
        Dim Logotipos As New DataTable
        Logotipos.Columns.Add("Logotipo", GetType(Byte()))
        Logotipos.Rows.Add(New Byte() {1, 2, 3})
        Dim Rpt As New PE001_Relacao_Geral_Professores
        Rpt.Subreports(0).Database.Tables(0).SetDataSource(Logotipos)
        Rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'Escola Básica de Vila Nova'"
        Rpt.Database.Tables(0).SetDataSource(Linhas)
        Rpt.DataDefinition.FormulaFields("AnoLectivo").Text = "'2026/2027'"
        Rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE001'"
        Rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & String.Join(" ", Enumerable.Repeat("Rua do Poço", 30)) & " 4700-001 Braga'"
        Return Rpt
    End Function

    <Fact>
    Public Sub Pdf_MostraFormulasELinhas()
        Using Rpt = Pe001(), Pdf = Rpt.ExportToStream(ExportFormatType.PortableDocFormat), Doc = PdfDocument.Open(Pdf)
            Dim Texto = String.Join(" ", Doc.GetPages().Select(Function(p) p.Text))
            For Each Esperado In {"Escola Básica de Vila Nova", "2026/2027", "Maria Antunes", "José Carvalho", "520", "PE001", "4700-001 Braga"}
                Assert.Contains(Esperado.Replace(" ", ""), Texto.Replace(" ", ""))
            Next
            Assert.DoesNotContain("'", Texto)
        End Using
    End Sub

    <Fact>
    Public Sub ExcelEWord_TrazemAsLinhas()
        Using Rpt = Pe001()
            Using Livro = SpreadsheetDocument.Open(Rpt.ExportToStream(ExportFormatType.Excel), False)
                Dim Celulas = Livro.WorkbookPart.WorksheetParts.First().Worksheet.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Cell).ToList()
                Assert.Contains(Celulas, Function(c) c.InnerText = "José Carvalho")
                Assert.Contains(Celulas, Function(c) c.InnerText = "520" AndAlso c.DataType.Value = DocumentFormat.OpenXml.Spreadsheet.CellValues.Number)
            End Using
            Using Doc = WordprocessingDocument.Open(Rpt.ExportToStream(ExportFormatType.WordForWindows), False)
                Assert.Contains("Maria Antunes", Doc.MainDocumentPart.Document.Body.InnerText)
                Assert.Contains("2026/2027", Doc.MainDocumentPart.Document.Body.InnerText)
            End Using
        End Using
    End Sub

    ''' <summary>PE30 joins each employee's receipt into a book and sends the book as one PDF.</summary>
    <Fact>
    Public Sub ReciboTelerik_LivroEmPdf()
        Dim Livro As New Telerik.Reporting.ReportBook
        For Each Nome In {"Ana Sousa", "Rui Mendes"}
            Dim Dados As New Relatorios.Pessoal.ReciboVencimento.Dados With {.NomeFunc = Nome, .Mes = "Março", .TotalReceber = "1234,56 €",
                .LstAbonosDescontos = New List(Of Relatorios.Pessoal.ReciboVencimento.Dados.Linha)}
            Dados.LstAbonosDescontos.Add(New Relatorios.Pessoal.ReciboVencimento.Dados.Linha With {.TipoAbono = "Vencimento", .ValorAbono = 1500.5, .TipoDesconto = "IRS", .ValorDesconto = 265.94})
            InovarMais.Reporting.Extensions.AddPage(Livro, New Relatorios.Pessoal.ReciboVencimento(Dados))
        Next
        Using Doc = PdfDocument.Open(InovarMais.Reporting.Extensions.ToPDF(Livro))
            Dim Texto = String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
            For Each Esperado In {"AnaSousa", "RuiMendes", "Março", "1234,56€", "IRS", "265", "Vencimento"}
                Assert.Contains(Esperado, Texto)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NomeQueORelatorioNaoTem_Falha()
        Using Rpt = Pe001()
            Assert.Throws(Of InvalidArgumentException)(Sub() Rpt.DataDefinition.FormulaFields("AnoLetivo").Text = "'2026/2027'")
            Assert.Throws(Of InvalidArgumentException)(Sub() Rpt.Subreports(1).DataDefinition.FormulaFields.Item("NomeEscola").Text = "''")
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() Rpt.Subreports(2).Database.Tables(0).SetDataSource(New DataTable))
        End Using
        Using Rpt As New PE094_RegistoBiografico
            Rpt.Subreports("RegBioLicencas.rpt").DataDefinition.FormulaFields("Licenca2").Text = "''"
            Assert.Throws(Of InvalidArgumentException)(Sub() Rpt.Subreports("RegBioLicenca.rpt").Database.Tables(0).SetDataSource(New DataTable))
        End Using
    End Sub

#Region "The staff menu's report bar (BarraImpressoesIdentificacao)"

    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(ecra), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        GetType(WinForms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    ''' <summary>A record as the staff screens save it, with the columns given; returns its key.</summary>
    Private Shared Function Ficha(nome As String, docente As String, Optional colunas As String = "") As Integer
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc, _GrauIncapacidade) VALUES (@n, @d, 901, 0); SELECT LAST_INSERT_ID()",
                            SQL.Parameter("n", nome), SQL.Parameter("d", docente)).Rows(0)(0))
        If colunas <> "" Then SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET " & colunas & " WHERE PK_Pessoal = @pk", SQL.Parameter("pk", pk))
        Return pk
    End Function

    Private Shared Sub Ferias(pk As Integer, ParamArray dias As Date())
        For Each d In dias
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta) VALUES (@pk, 56, @d)", SQL.Parameter("pk", pk), SQL.Parameter("d", d))
        Next
    End Sub

    ''' <summary>
    ''' The administrator signs in, opens the staff menu and picks the record from its list, then presses the report bar's button;
    ''' returns the dialog it opened (or Nothing), after emptying the downloads folder of the file the report will send.
    ''' </summary>
    Private Shared Function Botao(pk As Integer, botaoNaBarra As String, ficheiro As String) As WinForms.Form
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        Call New IdentificaPessoal().PopulateForm()
        Dim Menu As New MenuPessoal
        Menu.PopulateForm()
        Dim Grelha = Campo(Of WinForms.DataGridView)(Menu, "DGListaProfessores")
        Dim Linha = Grelha.Rows.Cast(Of WinForms.DataGridViewRow).Single(Function(r) CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = pk).Index
        GetType(WinForms.DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Grelha, {New WinForms.DataGridViewCellEventArgs(1, Linha)})
        Dim Antes = WinForms.Application.OpenForms.Count
        _Mensagens = WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().Count()
        Dim f = Transferido(ficheiro)
        If File.Exists(f) Then File.Delete(f)
        Clica(Campo(Of Object)(Campo(Of Object)(Menu, "BarraImpressoesIdentificacao1"), botaoNaBarra), "cmdReport")
        Return If(WinForms.Application.OpenForms.Count > Antes, WinForms.Application.OpenForms(WinForms.Application.OpenForms.Count - 1), Nothing)
    End Function

    Private Shared _Mensagens As Integer

    ''' <summary>Lets the report's background task end (its end runs on the screen's thread): until the file is there or a message is shown.</summary>
    Private Shared Function Espera(nome As String) As Boolean
        Dim Fim = Date.Now.AddSeconds(30)
        Do Until File.Exists(Transferido(nome)) OrElse WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().Count() > _Mensagens OrElse Date.Now > Fim
            WinForms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return File.Exists(Transferido(nome))
    End Function

    Private Shared Function Transferido(nome As String) As String
        Return Path.Combine(Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"))), nome)
    End Function

    Private Shared Function Pdf(nome As String) As String
        Assert.True(Espera(nome), WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().LastOrDefault()?.ConteudoMensagem)
        Using Doc = PdfDocument.Open(Transferido(nome))
            Return String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
        End Using
    End Function

    Private Shared Function Xls(nome As String) As List(Of String)
        Assert.True(Espera(nome), WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().LastOrDefault()?.ConteudoMensagem)
        Using f = File.OpenRead(Transferido(nome))
            Dim Folha = New NPOI.HSSF.UserModel.HSSFWorkbook(f).GetSheetAt(0)
            Return Enumerable.Range(0, Folha.LastRowNum + 1).Select(Function(i) Folha.GetRow(i)).Where(Function(r) r IsNot Nothing).
                Select(Function(r) String.Join("|", r.Cells.Select(Function(c) c.ToString()))).ToList()
        End Using
    End Function

    ''' <summary>The message box last shown.</summary>
    Private Shared Function Mensagem() As String
        Return WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().Last().ConteudoMensagem
    End Function

    ''' <summary>PE010 for the staff member picked in the menu (ticked in the chooser): the absences between the dates chosen, not those outside.</summary>
    <Fact>
    Public Sub PE010_FaltasEntreDatas_DoFuncionarioEscolhido()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Ana " & Marca, "S")
        Dim Tipo = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Faltas (Letra, Descr) VALUES (@l, @d); SELECT LAST_INSERT_ID()", SQL.Parameter("l", "X" & Marca.Substring(0, 3)), SQL.Parameter("d", "Doença " & Marca)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta) VALUES (@pk, @t, '2026-11-03'), (@pk, @t, '2026-11-04'), (@pk, @t, '2026-10-01')",
              SQL.Parameter("pk", pk), SQL.Parameter("t", Tipo))

        Dim Dlg = Botao(pk, "PE010", "PE010.pdf")
        Campo(Of WinForms.DateTimePicker)(Dlg, "dtpDataInicio").Value = New Date(2026, 11, 1)
        Clica(Dlg, "btImprimir")

        Dim Texto = Pdf("PE010.pdf")
        Assert.Contains("Ana" & Marca, Texto)
        Assert.Contains("03-11-2026", Texto)
        Assert.Contains("04-11-2026", Texto)
        Assert.DoesNotContain("01-10-2026", Texto)
    End Sub

    ''' <summary>PE012: the weekly timetable of the non-teaching staff member picked, morning and afternoon slots as the grid's rows (a day whose times are not times left out); one with no timetable gives the no-data message.</summary>
    <Fact>
    Public Sub PE012_HorarioNaoDocente()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Rui " & Marca, "N")
        Dim Servico As New InovarServices.Pessoal.PessoalServiceNew
        Servico.GravaHorarioPessoalNaoDocente(pk, 1, "08:30", "12:30", "13:30", "17:00")
        Servico.GravaHorarioPessoalNaoDocente(pk, 3, "09:00", "13:00", "", "")
        Servico.GravaHorarioPessoalNaoDocente(pk, 5, "8h00", "12h00", "", "")

        Clica(Botao(pk, "PE0121", "PE012.pdf"), "BtImprimir")

        Dim Texto = Pdf("PE012.pdf")
        For Each Esperado In {"Rui" & Marca, "08:30-12:30", "13:30-17:00", "09:00-13:00"}
            Assert.Contains(Esperado, Texto)
        Next
        Assert.DoesNotContain("1900", Texto)
        Assert.DoesNotContain("<p", Texto)
        Assert.DoesNotContain("8h00", Texto)

        Dim SemHorario = Ficha("Eva " & Marca, "N")
        Clica(Botao(SemHorario, "PE0121", "PE012.pdf"), "BtImprimir")
        Assert.False(Espera("PE012.pdf"))
        Assert.Equal("Não existem dados para imprimir", Mensagem())
    End Sub

    ''' <summary>PE086: the non-teaching staff's holiday map of the category chosen; other categories and teachers are left out.</summary>
    <Fact>
    Public Sub PE086_MapaFeriasNaoDocentes_DaCategoria()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Ema = Ficha("Ema " & Marca, "N", "FK_CategoriaProfissional = 21")
        Dim Ivo = Ficha("Ivo " & Marca, "N", "FK_CategoriaProfissional = 20")
        Dim Teo = Ficha("Teo " & Marca, "S", "FK_CategoriaProfissional = 21")

        Dim Dlg = Botao(Ema, "PE0861", "PE086.pdf")
        Dim Ano = UserHelper.AnoCivilAtivoNaSessao
        Ferias(Ema, New Date(Ano, 8, 3), New Date(Ano, 8, 4))
        Ferias(Ivo, New Date(Ano, 8, 5))
        Ferias(Teo, New Date(Ano, 8, 6))
        Campo(Of WinForms.ComboBox)(Dlg, "CmbCategoriaProfissional").SelectedValue = 21
        Clica(Dlg, "btImprimir")

        Dim Texto = Pdf("PE086.pdf")
        Assert.Contains("Ema" & Marca, Texto)
        Assert.Matches("(03[-/]08|08[-/]03)[-/]" & Ano, Texto)
        Assert.DoesNotContain("Ivo" & Marca, Texto)
        Assert.DoesNotContain("Teo" & Marca, Texto)
    End Sub

    ''' <summary>PE088: the teachers' summer holiday map of the group chosen, each teacher's days of the map; in Excel, a line per holiday day.</summary>
    <Fact>
    Public Sub PE088_MapaFeriasDocentes_DoGrupo()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Lia = Ficha("Lia " & Marca, "S", "FK_CodigoGrupo = 6")
        Dim Gil = Ficha("Gil " & Marca, "S", "FK_CodigoGrupo = 5")

        Dim Dlg = Botao(Lia, "PE0881", "PE088.pdf")
        Dim Ano = UserHelper.AnoCivilAtivoNaSessao
        Dim Dia = Enumerable.Range(1, 10).Select(Function(i) New Date(Ano, 7, 20 + i)).First(Function(d) d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday)
        Ferias(Lia, Dia, New Date(Ano, 12, 28))
        Ferias(Gil, Dia)
        Campo(Of WinForms.ComboBox)(Dlg, "cmbGrupo").SelectedValue = 6
        Clica(Dlg, "btImprimir")

        Dim Texto = Pdf("PE088.pdf")
        Assert.Contains("Lia" & Marca, Texto)
        Assert.Contains(Dia.ToString("dd-MM"), Texto)
        Assert.DoesNotContain("28-12", Texto)
        Assert.DoesNotContain("Gil" & Marca, Texto)

        Dlg = Botao(Lia, "PE0881", "MapaFeriasDocentes.xls")
        Campo(Of WinForms.ComboBox)(Dlg, "cmbGrupo").SelectedValue = 6
        Campo(Of WinForms.CheckBox)(Dlg, "chkExcel").Checked = True
        Clica(Dlg, "btImprimir")
        Assert.Equal(2, Xls("MapaFeriasDocentes.xls").Where(Function(l) l.Contains("Lia " & Marca)).Count())
    End Sub

    ''' <summary>PE096: the absence notice form of the teacher picked; for other staff the form is refused.</summary>
    <Fact>
    Public Sub PE096_ComunicacaoFalta_SoDocentes()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Docente = Ficha("Sara " & Marca, "S")

        Assert.Null(Botao(Docente, "PE0961", "PE096.pdf"))
        Dim Texto = Pdf("PE096.pdf")
        Assert.Contains("Sara" & Marca, Texto)
        Assert.Contains("228º", Texto)

        Botao(Ficha("Nuno " & Marca, "N"), "PE0961", "PE096.pdf")
        Assert.False(Espera("PE096.pdf"))
        Assert.Equal("Impresso apenas disponivel para pessoal Docente.", Mensagem())
    End Sub

    ''' <summary>DCexc: the service-time absences changed or deleted in the school year chosen, in Excel; no year chosen gives the no-data message.</summary>
    <Fact>
    Public Sub PEDCex_FaltasTempoServicoApagadas_DoAnoEscolhido()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Vera " & Marca, "S")
        Dim Servico As New InovarServices.Pessoal.TempoServicoService
        Servico.SaveLogFaltasTempoServico("2025/2026", New InovarServices.DALDTOs.DTOPessoalTempoServFaltas With {.Nome_Falta = "Doença " & Marca, .Dias_Falta = 3}, 0, "", 0, 0, 0, "Apagou", 0, "", pk, "admin")
        Servico.SaveLogFaltasTempoServico("2024/2025", New InovarServices.DALDTOs.DTOPessoalTempoServFaltas With {.Nome_Falta = "Outra " & Marca}, 0, "", 0, 0, 0, "Apagou", 0, "", pk, "admin")

        Dim Dlg = Botao(pk, "PEDCex1", "FaltasTempoServico.xls")
        Campo(Of WinForms.ComboBox)(Dlg, "CmbAno").SelectedValue = "2025/2026"
        Clica(Dlg, "btImprimir")

        Dim Linhas = Xls("FaltasTempoServico.xls")
        Assert.Contains(Linhas, Function(l) l.Contains("Vera " & Marca) AndAlso l.Contains("Doença " & Marca) AndAlso l.Contains("Apagou"))
        Assert.DoesNotContain(Linhas, Function(l) l.Contains("Outra " & Marca))

        Clica(Botao(pk, "PEDCex1", "FaltasTempoServico.xls"), "btImprimir")
        Assert.False(Espera("FaltasTempoServico.xls"))
        Assert.Equal("Não existem dados", Mensagem())
    End Sub

    ''' <summary>A new record saved (the list holding others) is the one the bar then prints, as the list and the header show it: PE005 gives its biographical record.</summary>
    <Fact>
    Public Sub NovaFichaGravada_ABarraImprimeEssaFicha()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Outra = Ficha("Outra " & Marca, "S")
        Dim id = 0
        Try
            Dim Menu = PessoalTelasTests.AbreMenuPessoal()
            AddHandler Menu.PessoalSeleccionadoChanged, Sub(i) id = i
            PessoalTelasTests.Menu_Botao(Menu, "Novo").PerformClick()
            PessoalTelasTests.PreencheIdentificacao(Menu, "Nova " & Marca)
            PessoalTelasTests.PreencheSituacao(Menu)
            PessoalTelasTests.Gravar(Menu)
            Assert.NotEqual(0, id)
            _Mensagens = WinForms.Application.OpenForms.OfType(Of MyOKMessageBox)().Count()
            If File.Exists(Transferido("PE005.pdf")) Then File.Delete(Transferido("PE005.pdf"))
            Clica(Campo(Of Object)(Campo(Of Object)(Menu, "BarraImpressoesIdentificacao1"), "PE051"), "cmdReport")
            Assert.Contains("Nova" & Marca, Pdf("PE005.pdf"))
        Finally
            PessoalTelasTests.Apaga(id, Outra)
        End Try
    End Sub

    ''' <summary>PE011 signed by the treasurer: the treasurer's name, as the school's settings give it, and the post, each in its own field.</summary>
    <Fact>
    Public Sub PE011_Declaracao_AssinadaPeloTesoureiro()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Lia " & Marca, "S")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET Tesoureiro = @t", SQL.Parameter("t", "Rui " & Marca))

        Dim Dlg = Botao(pk, "PE0111", "PE011.pdf")
        Dim Responsavel = Campo(Of WinForms.ComboBox)(Dlg, "CmbResponsavel")
        Responsavel.SelectedIndex = Responsavel.FindStringExact("Tesoureiro (Rui " & Marca & ")")
        Campo(Of WinForms.TextBox)(Dlg, "txtDeclaracao").Text = "Declara-se " & Marca
        Clica(Dlg, "btImprimir")

        Dim Texto = Pdf("PE011.pdf")
        Assert.Contains("NomeResponsavel:Rui" & Marca, Texto)
        Assert.Contains("TipoResponsavel:Tesoureiro", Texto)
    End Sub

    ''' <summary>PE016: the performance evaluations of the teacher picked (ticked in the chooser), school year, grade, mark and the step it lets the teacher move to.</summary>
    <Fact>
    Public Sub PE016_AvaliacaoDesempenho_DoDocenteEscolhido()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Rita " & Marca, "S")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalAvaliacaoDesempenho (IDFuncionario, _AnoLetivo, _CodAvaliacao, _Avaliacao, _AvaliacaoQuantitativa, _DataAvaliacao, _EscalaoAtual) " &
              "VALUES (@pk, 2024, 1, @a, 8.7, '2025-07-10', '5'); INSERT INTO PessoalAvalDesempenhoMobilizaEsc (Fk_PessoalAvalDesempenho, MobilizaEscalao, DataEscalaoMobiliza) " &
              "VALUES (LAST_INSERT_ID(), 6, '2025-09-01')", SQL.Parameter("pk", pk), SQL.Parameter("a", "Muito Bom " & Marca))

        Clica(Botao(pk, "PE0161", "PE016.pdf"), "btImprimir")

        Dim Texto = Pdf("PE016.pdf")
        For Each Esperado In {"Rita" & Marca, "2024/25", "MuitoBom" & Marca}
            Assert.Contains(Esperado, Texto)
        Next
        Assert.Matches("8[.,]7", Texto)
        Assert.Matches("(?<!--)6\(01[-/]09[-/]2025\)", Texto)
        Assert.Matches("10[-/]07[-/]2025", Texto)
    End Sub

    ''' <summary>
    ''' An absence of hours counts no day, as in PE010: a non-teaching member's 3-hour and whole-day unjustified absences (of a type that
    ''' discounts seniority) count one day in PE045, PE048, PE094, PE099 and PE077.
    ''' </summary>
    <Fact>
    Public Sub FaltaDeHoras_NaoContaComoDia()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6), Letra = "H" & Marca.Substring(0, 3)
        Dim pk = Ficha("Rosa " & Marca, "N", "Data_EntradaFuncaoPublica = '2020-01-01'")
        Dim Tipo = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Faltas (Letra, Descr) VALUES (@l, @d); SELECT LAST_INSERT_ID()", SQL.Parameter("l", Letra), SQL.Parameter("d", "Injustificada " & Marca)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Faltas_Desconta_TempoServico (Fk_Falta, AntigTotal) VALUES (@t, 1); INSERT INTO PessoalTempoServico (IDFuncionario, Ano, DataInicio, DataFim) VALUES (@pk, 2026, '2026-01-01', '2026-12-31'); " &
              "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Horas) VALUES (@pk, @t, '2026-06-09', 3), (@pk, @t, '2026-06-10', 0)", SQL.Parameter("pk", pk), SQL.Parameter("t", Tipo))

        Dim Dlg = Botao(pk, "PE0451", "PE045.pdf")
        Campo(Of WinForms.ComboBox)(Dlg, "CmbAno").SelectedItem = 2026
        Campo(Of WinForms.ComboBox)(Dlg, "CmbMes").SelectedValue = 6
        Clica(Dlg, "BtImprimir")
        Assert.Matches("Rosa" & Marca & "1[.,]0", Pdf("PE045.pdf"))

        Dlg = Botao(pk, "PE0481", "PE048.pdf")
        Campo(Of WinForms.DateTimePicker)(Dlg, "dtpDataInicio").Value = New Date(2026, 6, 9)
        Campo(Of WinForms.DateTimePicker)(Dlg, "dtpDataFim").Value = New Date(2026, 6, 10)
        Clica(Dlg, "BtImprimir")
        Assert.Matches("09-06-2026" & Letra & "-Injustificada" & Marca & "03[.,]000[.,]0", Pdf("PE048.pdf"))

        Clica(Botao(pk, "PE0941", "RegistoBiografico.pdf"), "BtImprimir")
        Dim Texto = Pdf("RegistoBiografico.pdf")
        Assert.Matches("Dias" & Letra & "Injustificada" & Marca & "1[.,]0", Texto)
        Assert.Matches("09-06-2026" & Letra & "Injustificada" & Marca & "0[.,]0", Texto)

        Clica(Botao(pk, "PE0991", "TempoServico.pdf"), "BtImprimir")
        Assert.Matches("Sim00(0[.,]0){2}1[.,]00[.,]0", Pdf("TempoServico.pdf"))

        Dlg = Botao(pk, "PE0771", "ListaAntiguidadeNaoDocentes.pdf")
        Campo(Of WinForms.RadioButton)(Dlg, "RbNaoDocentes").Checked = True
        Dim Lista = Campo(Of WinForms.CheckedListBox)(Dlg, "LstPessoal")
        Lista.SetItemChecked(Enumerable.Range(0, Lista.Items.Count).Single(Function(i) CInt(CType(Lista.Items(i), DataRowView)("ID")) = pk), True)
        Clica(Dlg, "BtImprimir")
        ' 2020-01-01 to 2026-12-31 is 2557 days, less the whole day.
        Assert.Matches("Rosa" & Marca & "25561[.,]0", Pdf("ListaAntiguidadeNaoDocentes.pdf"))
    End Sub

    ''' <summary>
    ''' The step reports date a pay position by the date typed in the positions' grid (DataAlteracao): a teacher at step 4 since 01-09-2022
    ''' and step 5 since 01-03-2026, the others undated, is in PE015 of 2026 at step 5, in PE017 at step 5 with its date, and PE094 dates both.
    ''' </summary>
    <Fact>
    Public Sub Escaloes_DatadosPelaDataDeAlteracao()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Tera " & Marca, "S", "Escalao = '5', Indice = 235")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalEscaloes (IDFuncionario, Escalao, Indice, DataAlteracao) VALUES (@pk, '4', 218, '2022-09-01'), (@pk, '5', 235, '2026-03-01'), (@pk, '6', 245, NULL); " &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, VencimentoBase, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (1, @pk, 2026, 7, 111, 1, 0, 0, 0, 0, NOW())",
              SQL.Parameter("pk", pk))

        Botao(pk, "PE0151", "PE015.pdf")
        Assert.Contains("Tera" & Marca & "01-03-2026523501-03-2026", Pdf("PE015.pdf"))

        Dim Dlg = Botao(pk, "PE0171", "PE017.pdf")
        Campo(Of WinForms.ComboBox)(Dlg, "CmbAno").SelectedItem = 2026
        Campo(Of WinForms.ComboBox)(Dlg, "CmbMes").SelectedValue = 7
        Clica(Dlg, "BtImprimir")
        Assert.Contains("Tera" & Marca & "01-03-20265", Pdf("PE017.pdf"))

        Clica(Botao(pk, "PE0941", "RegistoBiografico.pdf"), "BtImprimir")
        Assert.Contains("421801-09-2022523501-03-2026", Pdf("RegistoBiografico.pdf"))
    End Sub

    ''' <summary>PE092: the hour reductions of the session's school year ("2026/2027") list a post the Cargos dialog saved for "2026/27".</summary>
    <Fact>
    Public Sub PE092_ReducoesDoAnoLetivo_CargoGravadoComoNoCurriculo()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Lia " & Marca, "S")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalCargos (IDFuncionario, FK_Cargo, Nome_Cargo, Ano_Lectivo, Ano_Civil, Data_Inicio, Data_Termo, Num_Horas, Reducao_CL) " &
              "VALUES (@pk, 5, 'Diretor de turma', '2026/27', 2026, '2026-09-01', '2027-08-31', 2, 2)", SQL.Parameter("pk", pk))

        Botao(pk, "PE0921", "PE092.pdf")

        Assert.Contains("Lia" & Marca & "Diretordeturma22", Pdf("PE092.pdf"))
    End Sub

    ''' <summary>PE085 of a teacher: the days granted by the school year that ends in the civil year (2025/26 for 2026).</summary>
    <Fact>
    Public Sub PE085_Docente_FeriasDoAnoEscolarQueAcabaNoAno()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim pk = Ficha("Ana " & Marca, "S")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalTempoServico (IDFuncionario, Ano, AnoDescricao, DataInicio, DataFim, Ferias_Concedidas, Ferias_Acumuladas) " &
              "VALUES (@pk, 2025, '2025/26', '2025-09-01', '2026-08-31', 22, 0)", SQL.Parameter("pk", pk))

        Clica(Botao(pk, "PE0851", "PE085.pdf"), "BtImprimir")

        Assert.Contains("Ferias:22", Pdf("PE085.pdf"))
    End Sub

    ''' <summary>
    ''' An absence of hours or tempos is no day in the holiday and licence reports, as in the others: a non-teaching member with two days of F56,
    ''' a 3-hour F56 and a 3-tempo F52 has taken 2 days in PE085 and 2,0 in PE086, and a licence of a day and one of 3 hours is 1 day in PE094;
    ''' a teacher with a summer F56 day, a 3-hour F56 and a 3-tempo F52 has 1 day in PE088.
    ''' </summary>
    <Fact>
    Public Sub FeriasELicencasDeHorasOuTempos_NaoContamComoDia()
        Dim Marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Ema = Ficha("Ema " & Marca, "N", "FK_CategoriaProfissional = 21")
        Dim Lia = Ficha("Lia " & Marca, "S", "FK_CodigoGrupo = 6")
        Dim Licenca = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Faltas (Letra, Descr) VALUES (@l, @d); SELECT LAST_INSERT_ID()", SQL.Parameter("l", "L" & Marca.Substring(0, 3)), SQL.Parameter("d", "Licença " & Marca)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Horas, Tempo) VALUES (@e, 56, '2026-02-02', 0, 0), (@e, 56, '2026-02-03', 0, 0), " &
              "(@e, 56, '2026-02-04', 3, 0), (@e, 52, '2026-02-05', 0, 3), (@e, @l, '2026-03-02', 0, 0), (@e, @l, '2026-03-03', 3, 0), (@p, 56, '2026-07-21', 0, 0), (@p, 56, '2026-07-22', 3, 0), (@p, 52, '2026-07-23', 0, 3)",
              SQL.Parameter("e", Ema), SQL.Parameter("p", Lia), SQL.Parameter("l", Licenca))

        Clica(Botao(Ema, "PE0851", "PE085.pdf"), "BtImprimir")
        Assert.Contains("FeriasJaGozadas:2Nome:Ema" & Marca, Pdf("PE085.pdf"))

        Dim Dlg = Botao(Ema, "PE0861", "PE086.pdf")
        Campo(Of WinForms.ComboBox)(Dlg, "CmbCategoriaProfissional").SelectedValue = 21
        Clica(Dlg, "btImprimir")
        Dim Texto = Pdf("PE086.pdf")
        Assert.Matches("F56(1[.,]0.*){2}F560[.,]0.*F520[.,]0", Texto)
        Assert.Matches("Ema" & Marca & "2[.,]0", Texto)

        Clica(Botao(Ema, "PE0941", "RegistoBiografico.pdf"), "BtImprimir")
        Assert.Matches("Licenca1:Licença" & Marca & ":1[.,]0dias", Pdf("RegistoBiografico.pdf"))

        Dlg = Botao(Lia, "PE0881", "PE088.pdf")
        Campo(Of WinForms.ComboBox)(Dlg, "cmbGrupo").SelectedValue = 6
        Clica(Dlg, "btImprimir")
        Assert.Matches("Lia" & Marca & "\d*21-0722-0723-071[.,]0", Pdf("PE088.pdf"))
    End Sub

#End Region
End Class

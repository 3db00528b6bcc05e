Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DocumentFormat.OpenXml.Packaging
Imports UglyToad.PdfPig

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
End Class

' Stand-in for the report engines' layout: draws a report's sections (title, formula values, table rows) as plain
' text and tables, PDF through PDFsharp, Excel and Word through DocumentFormat.OpenXml.
Imports System.IO
Imports CrystalDecisions.Shared
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports X = DocumentFormat.OpenXml.Spreadsheet
Imports W = DocumentFormat.OpenXml.Wordprocessing

Friend Module PlainRenderer

    Friend Class Seccao
        Public ReadOnly Titulo As String
        Public ReadOnly Campos As List(Of KeyValuePair(Of String, String))
        Public ReadOnly Tabelas As List(Of DataTable)

        Public Sub New(titulo As String, campos As IEnumerable(Of KeyValuePair(Of String, String)), tabelas As IEnumerable(Of DataTable))
            Me.Titulo = titulo
            Me.Campos = campos.ToList()
            Me.Tabelas = tabelas.ToList()
        End Sub
    End Class

    Friend Function Desenha(seccoes As List(Of Seccao), formato As ExportFormatType) As Byte()
        Select Case formato
            Case ExportFormatType.PortableDocFormat : Return Pdf(seccoes)
            Case ExportFormatType.Excel : Return Excel(seccoes)
            Case ExportFormatType.WordForWindows : Return Word(seccoes)
        End Select
        ' Any format other than these three throws here, while Crystal Reports also exports other
        ' formats, such as RichText.
        Throw New NotSupportedException("Export format " & formato.ToString())
    End Function

    ''' <summary>The columns drawn: pictures (the logos' bytes) are left out.</summary>
    Private Function Colunas(t As DataTable) As List(Of DataColumn)
        Return t.Columns.Cast(Of DataColumn).Where(Function(c) c.DataType IsNot GetType(Byte())).ToList()
    End Function

    ''' <summary>A value as text; a text the report formats as HTML (paragraphs, breaks) shows as its text, a paragraph a line.</summary>
    Private Function Texto(v As Object) As String
        Dim t = If(v Is Nothing OrElse IsDBNull(v), "", Convert.ToString(v))
        If Not Html.IsMatch(t) Then Return t
        Return Net.WebUtility.HtmlDecode(Html.Replace(Text.RegularExpressions.Regex.Replace(t, "</p>|<br\s*/?>", vbLf, Text.RegularExpressions.RegexOptions.IgnoreCase), "")).Trim()
    End Function

    Private ReadOnly Html As New Text.RegularExpressions.Regex("</?[a-z][a-z0-9]*(\s[^<>]*)?/?>", Text.RegularExpressions.RegexOptions.IgnoreCase)

    Private Function Pdf(seccoes As List(Of Seccao)) As Byte()
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New Fontes
        Dim Doc As New PdfDocument
        Dim Normal As New XFont("Sans", 8), Negrito As New XFont("Sans", 8, XFontStyleEx.Bold), Grande As New XFont("Sans", 13, XFontStyleEx.Bold)
        Dim G As XGraphics = Nothing, Y As Double, Largura As Double
        Dim Pagina = Sub()
                         If G IsNot Nothing Then G.Dispose()
                         Dim P = Doc.AddPage()
                         P.Size = PdfSharp.PageSize.A4
                         G = XGraphics.FromPdfPage(P)
                         Y = 36 : Largura = P.Width.Point - 72
                     End Sub
        ' The lines a text takes in a width: its own line breaks, then breaks at a space where one is near, else inside a word.
        Dim Quebra = Function(texto As String, fonte As XFont, w As Double)
                         Dim Linhas As New List(Of String)
                         For Each t In texto.Replace(vbCr, "").Split(ChrW(10))
                             Do While t.Length > 1 AndAlso G.MeasureString(t, fonte).Width > w
                                 Dim Corte = t.Length - 1
                                 Do While Corte > 1 AndAlso G.MeasureString(t.Substring(0, Corte), fonte).Width > w
                                     Corte -= 1
                                 Loop
                                 If t.LastIndexOf(" "c, Corte) > Corte \ 2 Then Corte = t.LastIndexOf(" "c, Corte)
                                 Linhas.Add(t.Substring(0, Corte)) : t = t.Substring(Corte).TrimStart()
                             Loop
                             Linhas.Add(t)
                         Next
                         Return Linhas
                     End Function
        ' A row of cells, each wrapped within its column (a single text, such as a title or a formula, spans the width).
        Dim Linha = Sub(textos As IList(Of String), fonte As XFont, altura As Double)
                        If G Is Nothing Then Pagina()
                        Dim w = Largura / System.Math.Max(1, textos.Count)
                        Dim Celulas = textos.Select(Function(t) Quebra(t, fonte, w - 2)).ToList()
                        Dim Alto = altura * System.Math.Max(1, Celulas.Select(Function(c) c.Count).DefaultIfEmpty(1).Max())
                        If Y + Alto > 806 Then Pagina()
                        For i = 0 To Celulas.Count - 1
                            For k = 0 To Celulas(i).Count - 1
                                G.DrawString(Celulas(i)(k), fonte, XBrushes.Black, New XRect(36 + i * w, Y + k * altura, w, altura), XStringFormats.TopLeft)
                            Next
                        Next
                        Y += Alto
                    End Sub
        For Each sec In seccoes
            Linha({sec.Titulo}, Grande, 20)
            For Each c In sec.Campos
                Linha({c.Key & ": " & c.Value}, Normal, 11)
            Next
            ' A table wider than the page is drawn in blocks of the columns that fit (at least 48 points each), one under the other.
            For Each t In sec.Tabelas
                Dim Todas = Colunas(t), PorBloco = System.Math.Max(1, CInt(System.Math.Floor(Largura / 48)))
                For b = 0 To Todas.Count - 1 Step PorBloco
                    Dim Cols = Todas.Skip(b).Take(PorBloco).ToList()
                    Linha(Cols.Select(Function(c) c.ColumnName).ToList(), Negrito, 11)
                    For Each r As DataRow In t.Rows
                        Linha(Cols.Select(Function(c) Texto(r(c))).ToList(), Normal, 11)
                    Next
                    Y += 4
                Next
            Next
            Y += 8
        Next
        If G Is Nothing Then Pagina()
        G.Dispose()
        Using ms As New MemoryStream
            Doc.Save(ms, False)
            Return ms.ToArray()
        End Using
    End Function

    Private Function Excel(seccoes As List(Of Seccao)) As Byte()
        Using ms As New MemoryStream
            Using Pacote = SpreadsheetDocument.Create(ms, SpreadsheetDocumentType.Workbook)
                Dim Livro = Pacote.AddWorkbookPart()
                Livro.Workbook = New X.Workbook
                Dim Folha = Livro.AddNewPart(Of WorksheetPart)()
                Dim Dados As New X.SheetData
                Folha.Worksheet = New X.Worksheet(Dados)
                ' Every section goes onto this one sheet. Each title, formula, column header and
                ' data row gets its own row, with an empty row between sections, and none of the
                ' designed formatting that a Crystal Reports Excel export keeps.
                Livro.Workbook.AppendChild(New X.Sheets(New X.Sheet With {.Id = Livro.GetIdOfPart(Folha), .SheetId = 1UI, .Name = "Relatorio"}))
                Dim Linha = Sub(valores As IEnumerable(Of Object))
                                Dim r As New X.Row
                                For Each v In valores
                                    If TypeOf v Is String OrElse TypeOf v Is Date OrElse TypeOf v Is Boolean OrElse Not IsNumeric(v) Then
                                        r.AppendChild(New X.Cell(New X.InlineString(New X.Text(Texto(v)))) With {.DataType = X.CellValues.InlineString})
                                    Else
                                        r.AppendChild(New X.Cell(New X.CellValue(Convert.ToDouble(v))) With {.DataType = X.CellValues.Number})
                                    End If
                                Next
                                Dados.AppendChild(r)
                            End Sub
                For Each sec In seccoes
                    Linha({sec.Titulo})
                    For Each c In sec.Campos
                        Linha({c.Key, c.Value})
                    Next
                    For Each t In sec.Tabelas
                        Dim Cols = Colunas(t)
                        Linha(Cols.Select(Function(c) c.ColumnName))
                        For Each r As DataRow In t.Rows
                            Linha(Cols.Select(Function(c) r(c)))
                        Next
                    Next
                    Linha({})
                Next
            End Using
            Return ms.ToArray()
        End Using
    End Function

    Private Function Word(seccoes As List(Of Seccao)) As Byte()
        Using ms As New MemoryStream
            Using Pacote = WordprocessingDocument.Create(ms, WordprocessingDocumentType.Document)
                Dim Corpo As New W.Body
                Pacote.AddMainDocumentPart().Document = New W.Document(Corpo)
                Dim Paragrafo = Function(t As String, negrito As Boolean) New W.Paragraph(New W.Run(If(negrito, New W.RunProperties(New W.Bold), New W.RunProperties()), New W.Text(t) With {.Space = SpaceProcessingModeValues.Preserve}))
                Dim Celulas = Function(valores As IEnumerable(Of String), negrito As Boolean) New W.TableRow(valores.Select(Function(v) New W.TableCell(Paragrafo(v, negrito))))
                For Each sec In seccoes
                    Corpo.AppendChild(Paragrafo(sec.Titulo, True))
                    For Each c In sec.Campos
                        Corpo.AppendChild(Paragrafo(c.Key & ": " & c.Value, False))
                    Next
                    For Each t In sec.Tabelas
                        Dim Cols = Colunas(t)
                        If Cols.Count = 0 Then Continue For
                        Dim Tabela As New W.Table(New W.TableProperties(New W.TableBorders(New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single}, New W.BottomBorder With {.Val = W.BorderValues.Single})))
                        Tabela.AppendChild(Celulas(Cols.Select(Function(c) c.ColumnName), True))
                        For Each r As DataRow In t.Rows
                            Tabela.AppendChild(Celulas(Cols.Select(Function(c) Texto(r(c))), False))
                        Next
                        Corpo.AppendChild(Tabela)
                        Corpo.AppendChild(Paragrafo("", False))
                    Next
                Next
            End Using
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>PDFsharp finds no system fonts off Windows: every family is drawn with a sans font found on disk.</summary>
    Private Class Fontes
        Implements IFontResolver

        Private Shared ReadOnly Pastas As String() = {"/usr/share/fonts", "/usr/local/share/fonts", Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "bold", "regular"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Dim Nomes = If(faceName = "bold", {"DejaVuSans-Bold.ttf", "LiberationSans-Bold.ttf", "arialbd.ttf"}, {"DejaVuSans.ttf", "LiberationSans-Regular.ttf", "arial.ttf"})
            For Each n In Nomes
                For Each p In Pastas.Where(Function(d) Not String.IsNullOrEmpty(d) AndAlso Directory.Exists(d))
                    Dim f = Directory.EnumerateFiles(p, n, SearchOption.AllDirectories).FirstOrDefault()
                    If f IsNot Nothing Then Return File.ReadAllBytes(f)
                Next
            Next
            Throw New FileNotFoundException("No sans font for PDF output (install fonts-dejavu-core)")
        End Function
    End Class
End Module

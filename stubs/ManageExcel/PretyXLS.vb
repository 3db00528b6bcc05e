' Stand-in for the shared Excel writer (ManageExcel.PretyXLS / PretyXLS2007): rows of styled cells written to .xls / .xlsx by NPOI.
Imports System.IO
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Global.ManageExcel

    ''' <summary>A workbook in the Excel 97-2003 format (.xls), filled one row at a time.</summary>
    Public Class PretyXLS
        ''' <summary>The colour index that means "no fill".</summary>
        Public Const SemCor As Short = 64

        ''' <summary>One cell: its value, how many columns it spans, its fill colour index (64 = none), its alignment and, when not 0, its own font size.</summary>
        Public Class Cell
            Public Property Value As Object
            Public Property Span As Integer
            Public Property Color As Short
            Public Property Alignment As HorizontalAlignment
            Public Property FontSize As Short

            Public Sub New(value As Object, span As Integer, color As Short, alignment As HorizontalAlignment, Optional fontSize As Short = 0)
                Me.Value = value
                Me.Span = Math.Max(span, 1)
                Me.Color = color
                Me.Alignment = alignment
                Me.FontSize = fontSize
            End Sub
        End Class

        Private ReadOnly _workbook As IWorkbook
        Private ReadOnly _styles As New Dictionary(Of String, ICellStyle)
        Private _sheet As ISheet
        Private _nextRow As Integer

        Public Sub New()
            Me.New(New NPOI.HSSF.UserModel.HSSFWorkbook())
        End Sub

        Protected Sub New(workbook As IWorkbook)
            _workbook = workbook
        End Sub

        ''' <summary>Starts a new sheet; the rows added next go into it.</summary>
        Public Sub CreatSingleShet(name As String)
            _sheet = _workbook.CreateSheet(WorkbookUtil.CreateSafeSheetName(name))
            _nextRow = 0
        End Sub

        ''' <summary>Writes the cells as the next row of the current sheet, in the given font size, with thin borders when border is 1.</summary>
        Public Sub AddRow(cells As Cell(), fontSize As Short, border As Integer)
            If _sheet Is Nothing Then CreatSingleShet("Sheet1")
            Dim row As IRow = _sheet.CreateRow(_nextRow)
            Dim col As Integer = 0
            For Each c As Cell In cells
                Dim style As ICellStyle = GetStyle(c, If(c.FontSize > 0, c.FontSize, fontSize), border)
                Dim xc As ICell = row.CreateCell(col)
                SetValue(xc, c.Value)
                xc.CellStyle = style
                For extra As Integer = 1 To c.Span - 1
                    row.CreateCell(col + extra).CellStyle = style
                Next
                If c.Span > 1 Then _sheet.AddMergedRegion(New CellRangeAddress(_nextRow, _nextRow, col, col + c.Span - 1))
                col += c.Span
            Next
            _nextRow += 1
        End Sub

        ''' <summary>A new sheet holding the given rows.</summary>
        Public Sub AddShet(rows As List(Of Cell()), name As String, fontSize As Short, border As Integer)
            AddSheet(rows, name, fontSize, border, 0)
        End Sub

        ''' <summary>A new sheet holding the given rows, the first one written at row firstRow.</summary>
        Public Sub AddSheet(rows As List(Of Cell()), name As String, fontSize As Short, border As Integer, firstRow As Integer)
            CreatSingleShet(name)
            _nextRow = firstRow
            For Each r In rows
                AddRow(r, fontSize, border)
            Next
        End Sub

        ''' <summary>The workbook as a file.</summary>
        Public Function AsByteArray() As Byte()
            If _workbook.NumberOfSheets = 0 Then CreatSingleShet("Sheet1")
            Using ms As New MemoryStream()
                _workbook.Write(ms, True)
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Sub SetValue(xc As ICell, value As Object)
            If value Is Nothing OrElse IsDBNull(value) Then Return
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    xc.SetCellValue(Convert.ToDouble(value))
                Case TypeCode.Boolean
                    xc.SetCellValue(CBool(value))
                Case Else
                    xc.SetCellValue(Convert.ToString(value))
            End Select
        End Sub

        Private Function GetStyle(c As Cell, fontSize As Short, border As Integer) As ICellStyle
            Dim key = String.Join("|", c.Color, CInt(c.Alignment), fontSize, border)
            Dim style As ICellStyle = Nothing
            If _styles.TryGetValue(key, style) Then Return style
            style = _workbook.CreateCellStyle()
            style.Alignment = c.Alignment
            If c.Color <> SemCor Then
                style.FillForegroundColor = c.Color
                style.FillPattern = FillPattern.SolidForeground
            End If
            If border > 0 Then
                Dim b = CType(border, BorderStyle)
                style.BorderTop = b : style.BorderBottom = b : style.BorderLeft = b : style.BorderRight = b
            End If
            If fontSize > 0 Then
                Dim font As IFont = _workbook.CreateFont()
                font.FontHeightInPoints = fontSize
                style.SetFont(font)
            End If
            _styles(key) = style
            Return style
        End Function
    End Class

    ''' <summary>The same workbook in the Excel 2007 format (.xlsx).</summary>
    Public Class PretyXLS2007
        Inherits PretyXLS

        Public Sub New()
            MyBase.New(New NPOI.XSSF.UserModel.XSSFWorkbook())
        End Sub
    End Class

End Namespace

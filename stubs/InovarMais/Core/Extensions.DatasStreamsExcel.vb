' Stand-in for more of the shared core library's extension methods (InovarMais.Core.Extensions): a date as SQL text, a stream's bytes, a table as an Excel 97-2003 sheet or its bytes (NPOI).
Imports System.IO
Imports System.Runtime.CompilerServices
Imports NPOI.HSSF.UserModel

' The program's files call these with no import of the extensions' namespace: they live where the project imports reach them.
Namespace Global.InovarMais

    Public Module SqlDates
        ''' <summary>The date as yyyy-MM-dd.</summary>
        <Extension>
        Public Function ToSqlDate(value As Date) As String
            Return value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        End Function
    End Module

    Public Module Streams
        ''' <summary>Everything from the stream's start, read in blocks of bufferSize.</summary>
        <Extension>
        Public Function ToByteArray(stream As Stream, Optional bufferSize As Integer = 81920) As Byte()
            If stream.CanSeek Then stream.Position = 0
            Using ms As New MemoryStream
                stream.CopyTo(ms, bufferSize)
                Return ms.ToArray
            End Using
        End Function
    End Module

End Namespace

Namespace Global.InovarMais.Core.Extensions.Data

    Public Module ExcelTables
        ''' <summary>Writes the table as one sheet of an .xls workbook: a header row with the column names, then a row per data row; the stream is left at its end.</summary>
        <Extension>
        Public Sub ToExcelStream(table As DataTable, stream As Stream)
            Dim wb As New HSSFWorkbook()
            Dim sh = wb.CreateSheet(If(String.IsNullOrEmpty(table.TableName), "Folha1", table.TableName))
            Dim r = sh.CreateRow(0)
            For c = 0 To table.Columns.Count - 1
                r.CreateCell(c).SetCellValue(table.Columns(c).ColumnName)
            Next
            For i = 0 To table.Rows.Count - 1
                r = sh.CreateRow(i + 1)
                For c = 0 To table.Columns.Count - 1
                    Dim v = table.Rows(i)(c)
                    If IsDBNull(v) Then Continue For
                    If TypeOf v Is Date Then
                        r.CreateCell(c).SetCellValue(CDate(v).ToString("dd-MM-yyyy"))
                    ElseIf IsNumeric(v) AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean Then
                        r.CreateCell(c).SetCellValue(CDbl(v))
                    Else
                        r.CreateCell(c).SetCellValue(v.ToString)
                    End If
                Next
            Next
            wb.Write(stream, True)
        End Sub

        ''' <summary>The table as the bytes of an .xls workbook (see ToExcelStream).</summary>
        <Extension>
        Public Function ExportToNewByteArrayExcel(table As DataTable) As Byte()
            Using ms As New MemoryStream
                ToExcelStream(table, ms)
                Return ms.ToArray
            End Using
        End Function
    End Module

End Namespace

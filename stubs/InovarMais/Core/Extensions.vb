' Stand-in for the shared core library's extension methods (InovarMais.Core.Extensions): dates, text, data rows and tables, lists, images.
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Global.InovarMais.Core.Extensions

    Public Module Dates
        ''' <summary>True when the text reads as a date in the current culture.</summary>
        <Extension>
        Public Function IsDate(value As String) As Boolean
            Dim d As Date
            Return value IsNot Nothing AndAlso Date.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, d)
        End Function

        <Extension>
        Public Function To_ddmmyyyy_ZeroPadded(value As Date) As String
            Return value.ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)
        End Function

        <Extension>
        Public Function To_ddmmyyyyhhmmss(value As Date) As String
            Return value.ToString("dd-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        <Extension>
        Public Function To_ddmmyyyyhhmmss(value As Date?) As String
            Return If(value.HasValue, value.Value.To_ddmmyyyyhhmmss(), "")
        End Function

        ''' <summary>The first date on or after the value that falls on the given weekday.</summary>
        <Extension>
        Public Function GetNext(value As Date, weekDay As DayOfWeek) As Date
            Return value.AddDays((CInt(weekDay) - CInt(value.DayOfWeek) + 7) Mod 7)
        End Function
    End Module

    Public Module Objects
        ''' <summary>Disposes the object when it is disposable, ignoring a failure to do so.</summary>
        <Extension>
        Public Sub TryDispose(value As Object)
            Try
                TryCast(value, IDisposable)?.Dispose()
            Catch ex As Exception
            End Try
        End Sub
    End Module

    Public Module Assemblies
        ''' <summary>The classes of the assembly that can be created and implement or inherit the type.</summary>
        <Extension>
        Public Function GetImplementors(value As Reflection.Assembly, type As Type) As IEnumerable(Of Type)
            Return value.GetTypes().Where(Function(t) t.IsClass AndAlso Not t.IsAbstract AndAlso type.IsAssignableFrom(t))
        End Function
    End Module

    Public Module StringExt
        ''' <summary>The text without its diacritics: "Conceição" gives "Conceicao".</summary>
        <Extension>
        Public Function StripAccents(value As String) As String
            If value Is Nothing Then Return Nothing
            Dim sb As New StringBuilder(value.Length)
            For Each c As Char In value.Normalize(NormalizationForm.FormD)
                If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then sb.Append(c)
            Next
            Return sb.ToString().Normalize(NormalizationForm.FormC)
        End Function

        <Extension>
        Public Function FormatWith(format As String, ParamArray args() As Object) As String
            Return String.Format(format, args)
        End Function
    End Module

    Public Module Images
        ''' <summary>The image in the stream redrawn at the given size, in the given format. A size of 0 keeps the aspect ratio.</summary>
        <Extension>
        Public Function ResizeAs(stream As Stream, format As Imaging.ImageFormat, width As Integer, height As Integer) As Byte()
            stream.Position = 0
            Using source As Image = Image.FromStream(stream)
                If width <= 0 AndAlso height <= 0 Then width = source.Width
                If width <= 0 Then width = CInt(Math.Round(source.Width * height / source.Height))
                If height <= 0 Then height = CInt(Math.Round(source.Height * width / source.Width))
                Using target As New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
                    Using g As Graphics = Graphics.FromImage(target)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(source, 0, 0, target.Width, target.Height)
                    End Using
                    Using ms As New MemoryStream()
                        target.Save(ms, If(format Is Nothing OrElse format.Guid = Imaging.ImageFormat.MemoryBmp.Guid, Imaging.ImageFormat.Png, format))
                        Return ms.ToArray()
                    End Using
                End Using
            End Using
        End Function

        <Extension>
        Public Function ToImage(bytes As Byte()) As Image
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Return Image.FromStream(New MemoryStream(bytes))
        End Function
    End Module

End Namespace

Namespace Global.InovarMais.Core.Extensions.Data

    Public Module DataRows
        ''' <summary>The column's value as T; the default when the column is missing, null or not convertible.</summary>
        <Extension>
        Public Function [Try](Of T)(row As DataRow, column As String, Optional [default] As T = Nothing) As T
            If row Is Nothing OrElse row.Table Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return [default]
            Dim value As Object = row(column)
            If value Is Nothing OrElse IsDBNull(value) Then Return [default]
            If TypeOf value Is T Then Return DirectCast(value, T)
            Try
                Dim target As Type = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
                Return DirectCast(CompilerServices.Conversions.ChangeType(value, target), T)
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Return [default]
            End Try
        End Function

        ''' <summary>The column's raw value; Nothing when the column is missing or null.</summary>
        <Extension>
        Public Function [Try](row As DataRow, column As String) As Object
            Return [Try](Of Object)(row, column, Nothing)
        End Function
    End Module

    Public Module DataTables
        ''' <summary>The column's distinct non-null values, as integers, in table order.</summary>
        <Extension>
        Public Function Distinct(table As DataTable, column As String) As IEnumerable(Of Integer)
            Return Distinct(Of Integer)(table, column)
        End Function

        <Extension>
        Public Function Distinct(Of T)(table As DataTable, column As String) As IEnumerable(Of T)
            Return table.Rows.Cast(Of DataRow)().Distinct(Of T)(column)
        End Function

        <Extension>
        Public Function Distinct(Of T)(rows As IEnumerable(Of DataRow), column As String) As IEnumerable(Of T)
            Return rows.Where(Function(r) Not IsDBNull(r(column))).Select(Function(r) r.Try(Of T)(column)).Distinct()
        End Function

        ''' <summary>Every non-null value of the column, as integers, in table order.</summary>
        <Extension>
        Public Function ColumnAsList(table As DataTable, column As String) As List(Of Integer)
            Return table.Rows.Cast(Of DataRow)().Where(Function(r) Not IsDBNull(r(column))).Select(Function(r) r.Try(Of Integer)(column)).ToList()
        End Function

        ''' <summary>One new T a row, each public property or field set from the column of the same name.</summary>
        <Extension>
        Public Function ToTypedList(Of T As New)(table As DataTable) As List(Of T)
            Dim result As New List(Of T)
            For Each row As DataRow In table.Rows
                Dim item As New T
                For Each col As DataColumn In table.Columns
                    Dim value As Object = If(IsDBNull(row(col)), Nothing, row(col))
                    Dim p = GetType(T).GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If p IsNot Nothing AndAlso p.CanWrite Then
                        p.SetValue(item, ConvertTo(value, p.PropertyType), Nothing)
                        Continue For
                    End If
                    Dim f = GetType(T).GetField(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If f IsNot Nothing Then f.SetValue(item, ConvertTo(value, f.FieldType))
                Next
                result.Add(item)
            Next
            Return result
        End Function

        Private Function ConvertTo(value As Object, target As Type) As Object
            If value Is Nothing Then Return If(target.IsValueType, Activator.CreateInstance(target), Nothing)
            Return CompilerServices.Conversions.ChangeType(value, If(Nullable.GetUnderlyingType(target), target))
        End Function
    End Module

End Namespace

Namespace Global.InovarMais.Core.Extensions.Collections

    Public Module Lists
        ''' <summary>The distinct keys that the selector gives over the list, in first-seen order.</summary>
        <Extension>
        Public Function Distinct(Of T, TKey)(source As IEnumerable(Of T), selector As Func(Of T, TKey)) As IEnumerable(Of TKey)
            Return source.Select(selector).Distinct()
        End Function

        ''' <summary>The distinct values, as integers, of the T items' property or field of that name, in first-seen order.</summary>
        <Extension>
        Public Function Distinct(Of T)(source As IEnumerable, member As String) As IEnumerable(Of Integer)
            Dim p = GetType(T).GetProperty(member), f = GetType(T).GetField(member)
            Return source.Cast(Of T)().Select(Function(x) CInt(If(p IsNot Nothing, p.GetValue(x, Nothing), f.GetValue(x)))).Distinct()
        End Function

        ''' <summary>A new list with the same items (the items themselves are not copied).</summary>
        <Extension>
        Public Function Clone(Of T)(source As List(Of T)) As List(Of T)
            Return New List(Of T)(source)
        End Function
    End Module

End Namespace

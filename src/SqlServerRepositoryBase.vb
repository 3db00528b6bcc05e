' Base class for repositories that run raw SQL text against a MySQL server through MySqlConnector,
' using the connection string returned by the Pessoal helper. Query fills a DataTable for reads,
' and the Execute overloads run a statement or a scalar inside a short-lived committed
' transaction. The Pull, PullList and IsNull helpers then read typed values out of the resulting
' rows. SQLiteDate renders dates as text for building command strings.
Imports MySqlConnector

Public Class SqlServerRepositoryBase

    ''' <summary>
    ''' Read once per instance, when the repository is constructed.
    ''' </summary>
    Dim connectionString As String = InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal()
    Protected Const GetLastId As String = "SELECT SCOPE_IDENTITY();"

    ''' <summary>
    ''' The data adapter opens and closes the connection itself during Fill, so no Using block is
    ''' needed; a command that returns no rows yields an empty table.
    ''' </summary>
    Protected Function Query(ByVal command As String) As DataTable
        Dim da As New MySqlDataAdapter(command, connectionString)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Protected Sub Execute(ByVal command As String)
        Using connection = New MySqlConnection(connectionString)
            connection.Open()
            ' If ExecuteNonQuery throws, Commit is skipped and disposing the uncommitted
            ' transaction rolls it back.
            Using transaction = connection.BeginTransaction()
                Using c = New MySqlCommand(command, connection, transaction)
                    c.ExecuteNonQuery()
                    transaction.Commit()
                End Using
            End Using
            connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, converted to the value type T by late-bound
    ''' assignment; the same commit-or-roll-back pattern as the non-generic overload applies.
    ''' </summary>
    Protected Function Execute(Of T As Structure)(ByVal command As String) As T
        Dim output As T
        Using connection = New MySqlConnection(connectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                Using c = New MySqlCommand(command, connection, transaction)
                    output = c.ExecuteScalar
                    transaction.Commit()
                End Using
            End Using
            connection.Close()
        End Using
        Return output
    End Function

    ''' <summary>
    ''' Builds a year-month-day hour:minute:second string, left-padding each part below 10 with a
    ''' zero, so month 3, hour 9 and minute 7 become 03, 09 and 07. The year is not padded and
    ''' fractions of a second are dropped.
    ''' </summary>
    Protected Function SQLiteDate(ByVal value As Date) As String
        Dim mask As String = "{0}-{1}-{2} {3}:{4}:{5}"
        Dim mm = If(value.Month < 10, "0", "") & (value.Month)
        Dim dd = If(value.Day < 10, "0", "") & (value.Day)
        Dim hh = If(value.Hour < 10, "0", "") & (value.Hour)
        Dim nn = If(value.Minute < 10, "0", "") & (value.Minute)
        Dim ss = If(value.Second < 10, "0", "") & (value.Second)
        Return String.Format(mask, value.Year, mm, dd, hh, nn, ss)
    End Function

    ''' <summary>
    ''' Overloads without replaceNullWith convert the cell straight to T, so a DBNull cell is handed
    ''' to that conversion unchanged; use the replaceNullWith forms for columns that can be null.
    ''' </summary>
    Friend Function Pull(Of T)(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal columnName As String) As T
        Return dt.Rows(rowIndex).Item(columnName)
    End Function

    Friend Function Pull(Of T)(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal columnName As String, ByVal replaceNullWith As T) As T
        Return Pull(Of T)(dt.Rows(rowIndex), columnName, replaceNullWith)
    End Function

    ''' <summary>
    ''' Overloads that take no row index read row 0, so the table must have at least one row.
    ''' </summary>
    Friend Function Pull(Of T)(ByVal dt As DataTable, ByVal columnName As String) As T
        Return dt.Rows(0).Item(columnName)
    End Function

    Friend Function Pull(Of T)(ByVal dt As DataTable, ByVal columnName As String, ByVal replaceNullWith As T) As T
        Return Pull(Of T)(dt.Rows(0), columnName, replaceNullWith)
    End Function

    Friend Function Pull(Of T)(ByVal row As DataRow, ByVal columnName As String) As T
        Return row.Item(columnName)
    End Function

    ''' <summary>
    ''' Every null-substituting overload ends here: the cell is returned as is unless it is DBNull,
    ''' in which case replaceNullWith is returned instead.
    ''' </summary>
    Friend Function Pull(Of T)(ByVal row As DataRow, ByVal columnName As String, ByVal replaceNullWith As T) As T
        Return If(row.Item(columnName) Is DBNull.Value, replaceNullWith, row.Item(columnName))
    End Function

    ''' <summary>
    ''' The non-generic overloads are String shortcuts that forward to the generic versions with T
    ''' set to String.
    ''' </summary>
    Friend Function Pull(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal columnName As String) As String
        Return Pull(Of String)(dt, rowIndex, columnName)
    End Function

    Friend Function Pull(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal columnName As String, ByVal replaceNullWith As String) As String
        Return Pull(Of String)(dt, rowIndex, columnName, replaceNullWith)
    End Function

    Friend Function Pull(ByVal dt As DataTable, ByVal columnName As String) As String
        Return Pull(Of String)(dt, 0, columnName)
    End Function

    Friend Function Pull(ByVal dt As DataTable, ByVal columnName As String, ByVal replaceNullWith As String) As String
        Return Pull(Of String)(dt, 0, columnName, replaceNullWith)
    End Function

    Friend Function Pull(ByVal row As DataRow, ByVal columnName As String) As String
        Return Pull(Of String)(row, columnName)
    End Function

    Friend Function Pull(ByVal row As DataRow, ByVal columnName As String, ByVal replaceNullWith As String) As String
        Return Pull(Of String)(row, columnName, replaceNullWith)
    End Function

    Public Function PullList(ByVal dt As DataTable, ByVal columnName As String) As List(Of String)
        Return PullList(Of String)(dt, columnName)
    End Function

    ''' <summary>
    ''' Adds one entry per row in table order, with no null substitution.
    ''' </summary>
    Public Function PullList(Of T)(ByVal dt As DataTable, ByVal columnName As String) As List(Of T)
        Dim l As New List(Of T)
        For Each row As DataRow In dt.Rows
            l.Add(Pull(Of T)(row, columnName))
        Next
        Return l
    End Function

    ''' <summary>
    ''' Compares against DBNull.Value only; a cell holding an empty string or zero does not count as
    ''' null.
    ''' </summary>
    Friend Function IsNull(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal columnName As String) As Boolean
        Return dt.Rows(rowIndex).Item(columnName) Is DBNull.Value
    End Function

    Friend Function IsNull(ByVal dt As DataTable, ByVal columnName As String) As Boolean
        Return dt.Rows(0).Item(columnName) Is DBNull.Value
    End Function

    Friend Function IsNull(ByVal row As DataRow, ByVal columnName As String) As Boolean
        Return row.Item(columnName) Is DBNull.Value
    End Function

End Class

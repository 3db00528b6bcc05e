' Stand-in for SubSonic (the data-access layer generator's runtime): table schemas, the active-record base and the small query builder the generated DAL classes expose, over MySqlConnector.
Imports System.Configuration
Imports System.Xml.Linq
Imports MySqlConnector

Namespace Global.SubSonic

    ''' <summary>Opens connections for a provider: the connection string of that name in the program's settings.</summary>
    Public NotInheritable Class DataService
        Private Shared _settings As ConnectionStringSettingsCollection

        ''' <summary>
        ''' Read once from the program's settings file itself: under Mono, once System.Web serves the
        ''' configuration and a request context is set, ConfigurationManager.ConnectionStrings fails.
        ''' </summary>
        Public Shared Function GetConnectionString(providerName As String) As String
            If _settings Is Nothing Then _settings = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).ConnectionStrings.ConnectionStrings
            Dim cs = _settings(providerName)
            If cs Is Nothing Then Throw New ConfigurationErrorsException("Connection string '" & providerName & "' is missing from the settings.")
            Return cs.ConnectionString
        End Function

        Public Shared Function GetDataSet(providerName As String, sql As String, ParamArray parameters As MySqlParameter()) As DataSet
            Dim ds As New DataSet
            Using cn As New MySqlConnection(GetConnectionString(providerName)), cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddRange(parameters)
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(ds)
                End Using
            End Using
            Return ds
        End Function

        Public Shared Function ExecuteScalar(providerName As String, sql As String, ParamArray parameters As MySqlParameter()) As Object
            Using cn As New MySqlConnection(GetConnectionString(providerName)), cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddRange(parameters)
                cn.Open()
                Return cmd.ExecuteScalar()
            End Using
        End Function
    End Class

    Public NotInheritable Class TableSchema

        ''' <summary>A table of one provider's database, with its key and columns.</summary>
        Public Class Table
            Public ReadOnly Property Name As String
            Public ReadOnly Property Provider As String
            Public ReadOnly Property PrimaryKey As TableColumn
            Public ReadOnly Property Columns As New List(Of TableColumn)

            Public Sub New(provider As String, name As String, primaryKey As String, ParamArray columns As String())
                Me.Name = name
                Me.Provider = provider
                For Each c In columns
                    Me.Columns.Add(New TableColumn(Me, c))
                Next
                Me.PrimaryKey = GetColumn(primaryKey)
            End Sub

            Public Function GetColumn(columnName As String) As TableColumn
                Return Columns.Find(Function(c) String.Equals(c.ColumnName, columnName, StringComparison.OrdinalIgnoreCase))
            End Function
        End Class

        Public Class TableColumn
            Public ReadOnly Property Table As Table
            Public ReadOnly Property ColumnName As String

            Public Sub New(table As Table, columnName As String)
                Me.Table = table
                Me.ColumnName = columnName
            End Sub

            Public ReadOnly Property QualifiedName As String
                Get
                    Return "`" & Table.Name & "`.`" & ColumnName & "`"
                End Get
            End Property
        End Class
    End Class

    ''' <summary>SELECT columns FROM table [INNER JOIN ...] on one provider's database.</summary>
    Public Class SqlQuery
        Private ReadOnly _provider As String
        Private ReadOnly _columns As String()
        Private _from As String
        Private ReadOnly _joins As New List(Of String)

        Public Sub New(provider As String, ParamArray columns As String())
            _provider = provider
            _columns = columns
        End Sub

        Public Function From(table As TableSchema.Table) As SqlQuery
            _from = "`" & table.Name & "`"
            Return Me
        End Function

        ''' <summary>Joins the table of the first column on first = second.</summary>
        Public Function InnerJoin(joinColumn As TableSchema.TableColumn, fromColumn As TableSchema.TableColumn) As SqlQuery
            _joins.Add(" INNER JOIN `" & joinColumn.Table.Name & "` ON " & joinColumn.QualifiedName & " = " & fromColumn.QualifiedName)
            Return Me
        End Function

        Private Function BuildSqlStatement() As String
            Dim cols = If(_columns Is Nothing OrElse _columns.Length = 0, "*", String.Join(", ", _columns))
            Return "SELECT " & cols & " FROM " & _from & String.Concat(_joins)
        End Function

        Public Function ExecuteDataSet() As DataSet
            Return DataService.GetDataSet(_provider, BuildSqlStatement())
        End Function
    End Class

    ''' <summary>
    ''' One row of a table. A row read by key or by a column value is not new; Save inserts a new
    ''' row (the key comes back from the database) or updates the columns set since it was read.
    ''' </summary>
    Public MustInherit Class ActiveRecord(Of T As {ActiveRecord(Of T), New})
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _dirty As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Property IsNew As Boolean = True

        Protected MustOverride Function GetSchema() As TableSchema.Table

        Private Shared Function SchemaOfT() As TableSchema.Table
            Return (New T()).GetSchema()
        End Function

        Protected Sub LoadByKey(key As Object)
            LoadByParam(GetSchema().PrimaryKey.ColumnName, key)
        End Sub

        Protected Sub LoadByParam(columnName As String, value As Object)
            Dim s = GetSchema()
            Dim dt = DataService.GetDataSet(s.Provider, "SELECT * FROM `" & s.Name & "` WHERE `" & columnName & "` = @v LIMIT 1", New MySqlParameter("@v", If(value, DBNull.Value))).Tables(0)
            If dt.Rows.Count = 0 Then Return
            For Each c As DataColumn In dt.Columns
                _values(c.ColumnName) = dt.Rows(0)(c)
            Next
            IsNew = False
        End Sub

        Public Function GetColumnValue(Of TV)(columnName As String) As TV
            Dim v As Object = Nothing
            If Not _values.TryGetValue(columnName, v) OrElse v Is Nothing OrElse v Is DBNull.Value Then Return Nothing
            Dim target = If(Nullable.GetUnderlyingType(GetType(TV)), GetType(TV))
            If TypeOf v Is TV Then Return DirectCast(v, TV)
            Return DirectCast(Convert.ChangeType(v, target, Globalization.CultureInfo.InvariantCulture), TV)
        End Function

        Public Sub SetColumnValue(columnName As String, value As Object)
            _values(columnName) = If(value, DBNull.Value)
            _dirty.Add(columnName)
        End Sub

        Public Function IsNull(columnName As String) As Boolean
            Dim v As Object = Nothing
            Return Not _values.TryGetValue(columnName, v) OrElse v Is Nothing OrElse v Is DBNull.Value
        End Function

        ''' <summary>XHasValue: setting it False clears the column.</summary>
        Protected Sub SetHasValue(columnName As String, value As Boolean)
            If Not value Then SetColumnValue(columnName, Nothing)
        End Sub

        Public Sub Save()
            Save("")
        End Sub

        Public Sub Save(userName As String)
            Dim s = GetSchema()
            Dim pk = s.PrimaryKey.ColumnName
            Dim ps As New List(Of MySqlParameter)
            Dim cols = s.Columns.Where(Function(c) _dirty.Contains(c.ColumnName)).Select(Function(c) c.ColumnName).ToList()
            If IsNew Then
                ' A key of 0 or none is left for the database to give.
                Dim k = If(_values.ContainsKey(pk), _values(pk), Nothing)
                If k Is Nothing OrElse k Is DBNull.Value OrElse (IsNumeric(k) AndAlso CDec(k) = 0) Then cols.Remove(cols.Find(Function(c) String.Equals(c, pk, StringComparison.OrdinalIgnoreCase)))
                For i = 0 To cols.Count - 1
                    ps.Add(New MySqlParameter("@p" & i, _values(cols(i))))
                Next
                Dim sql = "INSERT INTO `" & s.Name & "` (" & String.Join(", ", cols.Select(Function(c) "`" & c & "`")) & ") VALUES (" & String.Join(", ", ps.Select(Function(p) p.ParameterName)) & "); SELECT LAST_INSERT_ID();"
                Dim id = DataService.ExecuteScalar(s.Provider, sql, ps.ToArray())
                If Not cols.Exists(Function(c) String.Equals(c, pk, StringComparison.OrdinalIgnoreCase)) Then _values(pk) = Convert.ToInt32(id)
                IsNew = False
            ElseIf cols.Count > 0 Then
                For i = 0 To cols.Count - 1
                    ps.Add(New MySqlParameter("@p" & i, _values(cols(i))))
                Next
                ps.Add(New MySqlParameter("@pk", _values(pk)))
                DataService.ExecuteScalar(s.Provider, "UPDATE `" & s.Name & "` SET " & String.Join(", ", cols.Select(Function(c, i) "`" & c & "` = @p" & i)) & " WHERE `" & pk & "` = @pk", ps.ToArray())
            End If
            _dirty.Clear()
        End Sub

        Public Shared Sub Delete(key As Object)
            Delete(SchemaOfT().PrimaryKey.ColumnName, key)
        End Sub

        Public Shared Sub Delete(columnName As String, value As Object)
            Dim s = SchemaOfT()
            DataService.ExecuteScalar(s.Provider, "DELETE FROM `" & s.Name & "` WHERE `" & columnName & "` = @v", New MySqlParameter("@v", If(value, DBNull.Value)))
        End Sub

        ''' <summary>
        ''' A new row from the XML of one row: the root element holds one element per column
        ''' (as the exporting program writes it); an element with xsi:nil or missing leaves the column empty.
        ''' </summary>
        Public Function FromXML(xml As String) As T
            Dim r As New T()
            Dim s = r.GetSchema()
            For Each e In XElement.Parse(xml).Elements()
                Dim c = s.GetColumn(e.Name.LocalName)
                Dim isNil = e.Attributes().Any(Function(a) a.Name.LocalName = "nil" AndAlso a.Value = "true")
                If c Is Nothing Then
                    ' A column the class does not declare is kept to be read (GetColumnValue), never saved.
                    r._values(e.Name.LocalName) = If(isNil, DBNull.Value, CObj(e.Value))
                    Continue For
                End If
                r.SetColumnValue(c.ColumnName, If(isNil, Nothing, CObj(e.Value)))
            Next
            Return r
        End Function
    End Class

End Namespace

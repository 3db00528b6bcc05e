' Stand-in for the shared core library's SQL helper (InovarMais.Core.SQL): queries and statements by connection string or database item, over MySqlConnector.
Imports MySqlConnector

Namespace Global.InovarMais.Core

    Public Module SQL

        ''' <summary>The program's databases; each is the connection string of the same name in the settings.</summary>
        Public Enum BdItem
            Pessoal
            Utilizadores
            Ident
            Misi
            Imagens
            RGPD
        End Enum

        Public Function GetConnectionString(bd As BdItem) As String
            Return SubSonic.DataService.GetConnectionString(bd.ToString())
        End Function

        ''' <summary>A parameter by name; the name is written with or without its @.</summary>
        Public Function Parameter(name As String, value As Object) As MySqlParameter
            Return New MySqlParameter(name, If(value, DBNull.Value))
        End Function

        Public ReadOnly Property EmptyParam As MySqlParameter()
            Get
                Return New MySqlParameter() {}
            End Get
        End Property

        Public Function Q(bd As BdItem, sqlText As String, ParamArray parameters As MySqlParameter()) As DataTable
            Return Q(GetConnectionString(bd), sqlText, parameters)
        End Function

        ''' <summary>Runs a query and returns its first result as a table.</summary>
        Public Function Q(connectionString As String, sqlText As String, ParamArray parameters As MySqlParameter()) As DataTable
            Dim dt As New DataTable
            Using cn As New MySqlConnection(connectionString), cmd As New MySqlCommand(sqlText, cn)
                If parameters IsNot Nothing Then cmd.Parameters.AddRange(parameters)
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
                cmd.Parameters.Clear()
            End Using
            Return dt
        End Function

        Public Function X(bd As BdItem, sqlText As String, ParamArray parameters As MySqlParameter()) As Integer
            Return X(GetConnectionString(bd), sqlText, parameters)
        End Function

        ''' <summary>Runs a statement and returns the number of rows it changed.</summary>
        Public Function X(connectionString As String, sqlText As String, ParamArray parameters As MySqlParameter()) As Integer
            Using cn As New MySqlConnection(connectionString), cmd As New MySqlCommand(sqlText, cn)
                If parameters IsNot Nothing Then cmd.Parameters.AddRange(parameters)
                cn.Open()
                Dim n = cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                Return n
            End Using
        End Function

    End Module

End Namespace

Namespace Global.InovarDal.SubSonicHelper.ConnString

    ''' <summary>Connection strings of the program's databases, from its settings.</summary>
    Public NotInheritable Class SubsonicProviderHelpers

        Public Shared ReadOnly Property Pessoal As String
            Get
                ' Read through Ler on every access, with nothing cached, so each call returns what
                ' the settings give at that moment.
                Return Ler("Pessoal")
            End Get
        End Property

        Public Shared ReadOnly Property Ident As String
            Get
                Return Ler("Ident")
            End Get
        End Property

        Public Shared ReadOnly Property Misi As String
            Get
                Return Ler("Misi")
            End Get
        End Property

        Public Shared Function BuildConnectionUtilizadores() As String
            ' Same lookup as the properties above, under the name Utilizadores.
            Return Ler("Utilizadores")
        End Function

        Friend Shared Function Ler(nome As String) As String
            ' The single place where a setting name becomes a connection string.
            Return SubSonic.DataService.GetConnectionString(nome)
        End Function

    End Class

End Namespace

Namespace Global.InovarDal.SubSonicHelper.DataBaseName

    ''' <summary>Names of the program's databases: the Database of each connection string.</summary>
    Public NotInheritable Class SubsonicProviderHelpers

        Public Shared ReadOnly Property Pessoal As String
            Get
                ' The connection string is parsed on every access.
                Return Nome(ConnString.SubsonicProviderHelpers.Pessoal)
            End Get
        End Property

        Public Shared ReadOnly Property Misi As String
            Get
                Return Nome(ConnString.SubsonicProviderHelpers.Misi)
            End Get
        End Property

        ''' <summary>
        ''' DbConnectionStringBuilder splits the string into keyword=value pairs, and its keys
        ''' ignore case: for "Server=s;Database=pessoal" it returns "pessoal". When there is no
        ''' Database keyword, the indexer throws ArgumentException.
        ''' </summary>
        Private Shared Function Nome(connectionString As String) As String
            Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Return CStr(b("Database"))
        End Function

    End Class

End Namespace

' Keeps a process-wide map from user id to display name and manages application profiles tied to
' the GESTPESSOALACORES application. The map is filled lazily: GetUserFullName loads it through
' FillHash_V2 the first time it finds it empty, and CleanHash empties it so the next lookup
' reloads every name from the databases. The profile methods each find a profile by its name,
' compared in upper case and joined to that application, and then insert, delete, rename or test
' it through SQL.Q and SQL.X on the users connection.
Imports MySqlConnector
Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.[Shared]
Imports InovarServices

Public Class UserNameCache
    ''' <summary>
    ''' Shared by every caller in the process; it is Nothing until the first lookup, and an emptied
    ''' map is treated the same as an unloaded one.
    ''' </summary>
    Private Shared hash As Dictionary(Of Integer, String)

    ''' <summary>
    ''' CnnUtilizadores is used only when the map has to be loaded; later calls reuse the cached
    ''' names whatever connection they pass.
    ''' </summary>
    Public Shared ReadOnly Property GetUserFullName(ByVal id As Integer, ByVal CnnUtilizadores As String) As String
        Get
            If hash Is Nothing OrElse hash.Count = 0 Then
                FillHash_V2(CnnUtilizadores)
            End If
            ' An unknown id yields an empty string. Because a non-empty map is never reloaded
            ' here, a user added after loading stays unknown until CleanHash is called.
            If Not hash.ContainsKey(id) Then
                Return ""
            End If
            Return hash(id)
        End Get
    End Property

    ''' <summary>
    ''' Clearing is enough to force a reload, because the getter also reloads when Count is 0.
    ''' </summary>
    Public Shared Sub CleanHash()
        If hash IsNot Nothing Then hash.Clear()
    End Sub

    Private Shared Sub FillHash(ByVal cnnUtilizadores As String)
        Dim cnnLocal As String
        Dim ids As List(Of Integer)
        Dim query As String
        Dim data As DataTable
        Dim fk As Integer
        Dim nome As String
        cnnLocal = SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal
        ' Seeded with -1, so the list handed to BuildIN has at least one element even when Pessoal
        ' returns no rows.
        ids = New List(Of Integer)(New Integer() {-1})
        query = "SELECT Nome, FK_TabelaUtilizadores "
        query &= "FROM Pessoal "
        query &= "WHERE FK_TabelaUtilizadores <> 0"
        data = GetData(cnnLocal, query)
        hash = New Dictionary(Of Integer, String)
        For Each reader As DataRow In data.Rows
            fk = CInt(reader("FK_TabelaUtilizadores"))
            nome = CStr(reader("Nome"))
            ' The first Pessoal name seen for a user wins; later duplicates are skipped and their
            ' ids are not added again.
            If Not hash.ContainsKey(fk) Then
                hash.Add(fk, nome)
                ids.Add(fk)
            End If
        Next
        query = "SELECT Nome, FK_Utilizador "
        query &= "FROM NomesUtilizadores "
        ' Names from NomesUtilizadores are taken only for users with no Pessoal row, so Pessoal
        ' takes precedence.
        query &= "WHERE (FK_Utilizador NOT IN " & GLOBAL_.UtilService.BuildIN(Of Integer)(ids, "") & ")"
        data = GetData(cnnUtilizadores, query)
        For Each reader As DataRow In data.Rows
            fk = CInt(reader("FK_Utilizador"))
            nome = CStr(reader("Nome"))
            If Not hash.ContainsKey(fk) Then hash.Add(fk, nome)
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the map from three sources in turn: professor names linked to users, then
    ''' NomesUtilizadores names for users without a professor link, then Pessoal names for ids not
    ''' yet in the map.
    ''' </summary>
    Private Shared Sub FillHash_V2(cnnUtilizadores As String)
        hash = New Dictionary(Of Integer, String)
        ' The columns are aliased to Fk_Utilizador and Nome so that the NomesUtilizadores rows
        ' below line up with them when merged.
        Using p As DataTable = DALIDENT.DB.Select(New String() {DALIDENT.LigacaoUtilizadorProfessor.Columns.Fk_Utilizador & " Fk_Utilizador", DALIDENT.Professor.Columns.Nome & " Nome"}).
                From(DALIDENT.LigacaoUtilizadorProfessor.Schema).
                InnerJoin(DALIDENT.Professor.Pk_ProfessorColumn, DALIDENT.LigacaoUtilizadorProfessor.Fk_ProfessorColumn).
                ExecuteDataSet().Tables(0)

            Using p2 = SQL.Q(cnnUtilizadores, "SELECT Fk_Utilizador, Nome FROM NomesUtilizadores WHERE FK_Utilizador NOT IN {0}".FormatWith(GLOBAL_.UtilService.BuildIN(Of Integer)(p.Distinct("Fk_Utilizador"), "")))
                ' Merge appends the rows of p2 to p by matching column names, leaving a single
                ' table to walk.
                p.Merge(p2)
            End Using

            Dim ids As New List(Of Integer)
            For Each r As DataRow In p.Rows
                Dim id As Integer = DataRows.Try(r, "Fk_Utilizador", 0)
                ids.Add(id)
                ' Indexer assignment overwrites, so when an id appears in several rows the name
                ' from the last row is kept.
                hash(id) = DataRows.Try(r, "Nome", "")
            Next

            If ids.Count > 0 Then
                Dim query As String
                query = "SELECT " & DALPESSOAL.Pessoal.Fk_TabelaUtilizadoresColumn.QualifiedName & ", " & DALPESSOAL.Pessoal.NomeColumn.QualifiedName & " "
                query &= "FROM " & DALPESSOAL.Tables.Pessoal & "  "
                query &= "WHERE (" & DALPESSOAL.Pessoal.Fk_TabelaUtilizadoresColumn.QualifiedName & " > 0) AND (" & DALPESSOAL.Pessoal.Fk_TabelaUtilizadoresColumn.QualifiedName & " IN " & GLOBAL_.UtilService.BuildIN(Of Integer)(ids, "") & ") "

                Dim data As DataTable = SQL.Q(BdItem.Pessoal, query)

                For Each r As DataRow In data.Rows
                    Dim id As Integer = DataRows.Try(r, "Fk_TabelaUtilizadores", 0)
                    ' An id that is already mapped keeps its existing name; a Pessoal name is used
                    ' only for an id with no entry.
                    If Not hash.ContainsKey(id) Then
                        hash.Add(id, DataRows.Try(r, "Nome", ""))
                    End If
                Next
            End If
        End Using

    End Sub
    ''' <summary>
    ''' The connection is closed once the statement has run.
    ''' </summary>
    Private Shared Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)
        Dim connection As New MySqlConnection(connectionString)
        Dim command As New MySqlCommand(query, connection)
        connection.Open()
        command.ExecuteNonQuery()
        connection.Close()
    End Sub

    Private Shared Function GetData(ByVal connectionString As String, ByVal query As String) As DataTable
        Dim data As New DataSet()
        Dim adapter As New MySqlDataAdapter(query, connectionString)
        ' Fill opens and closes the connection itself; the single SELECT produces Tables(0), which
        ' is returned.
        adapter.Fill(data)
        Return data.Tables(0)
    End Function
    Public Shared Sub CriaNovoTipoUtilizadorPrograma(ByVal Nome As String)
        Dim query As String = ""
        Dim connectionUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        query = "SELECT PK_PerfilDaAplicacao "
        query &= "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
        ' Both sides are upper-cased, so a request for "docente" matches an existing "DOCENTE" and
        ' nothing is created.
        query &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @Nome) "
        query &= "GROUP BY PK_PerfilDaAplicacao "
        Dim dt As DataTable = SQL.Q(connectionUtilizadores, query, SQL.Parameter("Nome", UCase(Nome)))
        ' Runs only when no profile with this name exists; otherwise the method does nothing.
        If dt.Rows.Count = 0 Then
            Dim idaplicacao As Integer
            query = "SELECT PK_Aplicacao "
            query &= "FROM Aplicacao "
            query &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') "
            query &= "GROUP BY PK_Aplicacao "
            dt = SQL.Q(connectionUtilizadores, query)
            ' If the application row is absent or its key is null, the method returns without
            ' inserting anything.
            If dt.Rows.Count = 0 Then Return
            If dt.Rows(0)(0) Is DBNull.Value Then Return
            idaplicacao = CInt(dt.Rows(0)(0))

            ' The name is stored as typed, not upper-cased.
            query = "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES (@Nome, @idaplicacao) "
            SQL.X(connectionUtilizadores, query, SQL.Parameter("Nome", Nome), SQL.Parameter("idaplicacao", idaplicacao))

            ' Reads back the key of the row just inserted, matching on its name and application,
            ' because the PerfisManuais row needs it.
            query = "SELECT PK_PerfilDaAplicacao "
            query &= "FROM PerfilDaAplicacao "
            query &= "WHERE Nome = @Nome and FK_Aplicacao = @idaplicacao "
            Dim dtaux As DataTable = SQL.Q(connectionUtilizadores, query, SQL.Parameter("Nome", Nome), SQL.Parameter("idaplicacao", idaplicacao))
            If dtaux.Rows.Count = 0 Then Return
            If dtaux.Rows(0)(0) Is DBNull.Value Then Return

            Dim idperfil As Integer
            idperfil = CInt(dtaux.Rows(0)(0))
            ' Registering the profile in PerfisManuais is what makes it appear in
            ' GetListaPerfisManuais.
            query = "INSERT INTO PerfisManuais (FK_PerfilDaAplicacao) VALUES (@idperfil) "
            SQL.X(connectionUtilizadores, query, SQL.Parameter("idperfil", idperfil))
        End If
    End Sub

    Public Shared Sub ApagaTipoUtilizadorPrograma(ByVal nomeperfil As String)
        Dim query As String = ""
        Dim connectionUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        query = "SELECT PK_PerfilDaAplicacao "
        query &= "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
        query &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @nomeperfil) "
        query &= "GROUP BY PK_PerfilDaAplicacao "
        Dim dt As DataTable = SQL.Q(connectionUtilizadores, query, SQL.Parameter("nomeperfil", UCase(nomeperfil)))
        ' When several profiles match, only the key of the first one is used.
        If dt.Rows.Count = 0 Then Return
        Dim idperfil As Integer = CInt(dt.Rows(0)(0))
        ' Rows that reference the profile are deleted before the profile itself, in one batch that
        ' shares the @idperfil parameter.
        query = "DELETE FROM UtilizadorNoPerfil WHERE FK_PerfilDaAplicacao = @idperfil; "
        query &= "DELETE FROM PerfisManuais WHERE FK_PerfilDaAplicacao = @idperfil; "
        query &= "DELETE FROM PerfilDaAplicacao WHERE PK_PerfilDaAplicacao = @idperfil "
        SQL.X(connectionUtilizadores, query, SQL.Parameter("idperfil", idperfil))
    End Sub

    ''' <summary>
    ''' Finds the profile by its current name, compared in upper case, and stores novonome exactly
    ''' as given; nothing checks whether novonome is already in use.
    ''' </summary>
    Public Shared Sub AlteraTipoUtilizadorPrograma(ByVal nomeactual As String, ByVal novonome As String)
        Dim query As String = ""
        Dim connectionUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        query = "SELECT PK_PerfilDaAplicacao "
        query &= "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
        query &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @nomeactual) "
        query &= "GROUP BY PK_PerfilDaAplicacao "
        Dim dt As DataTable = SQL.Q(connectionUtilizadores, query, SQL.Parameter("nomeactual", UCase(nomeactual)))
        If dt.Rows.Count = 0 Then Return

        ' The key of the first matching row is written directly into the statement text, and only
        ' the new name is passed as a parameter.
        query = "UPDATE PerfilDaAplicacao SET Nome = @novonome WHERE PK_PerfilDaAplicacao = " & dt.Rows(0).Try("PK_PerfilDaAplicacao", 0)
        SQL.X(connectionUtilizadores, query, SQL.Parameter("novonome", novonome))
    End Sub

    ''' <summary>
    ''' Lists every profile registered in PerfisManuais, with no filter on application, and returns
    ''' an empty list when there are none.
    ''' </summary>
    Public Shared Function GetListaPerfisManuais() As List(Of String)
        Dim query As String = ""
        Dim connectionUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        query = "SELECT Nome "
        query &= "FROM PerfisManuais INNER JOIN PerfilDaAplicacao ON PerfisManuais.FK_PerfilDaAplicacao = PerfilDaAplicacao.PK_PerfilDaAplicacao "

        Dim dt As DataTable = SQL.Q(connectionUtilizadores, query)

        If dt.Rows.Count = 0 Then Return New List(Of String)
        ' Duplicate names are collapsed, so each name appears once.
        Return dt.Select.Distinct(Of String)("Nome").ToList
    End Function

    ''' <summary>
    ''' True when at least one user is assigned to the named profile of the GESTPESSOALACORES
    ''' application, with the name compared in upper case.
    ''' </summary>
    Public Shared Function TemUtilizadoresAssociados(ByVal nomeperfil As String) As Boolean
        Dim query As String = ""
        Dim connectionUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        query = "SELECT PK_UtilizadorNoPerfil "
        query &= "FROM UtilizadorNoPerfil "
        query &= "INNER JOIN PerfilDaAplicacao ON UtilizadorNoPerfil.FK_PerfilDaAplicacao = PerfilDaAplicacao.PK_PerfilDaAplicacao "
        query &= "INNER JOIN Aplicacao ON PerfilDaAplicacao.FK_Aplicacao = Aplicacao.PK_Aplicacao "
        query &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @nomeperfil) "

        Return SQL.Q(connectionUtilizadores, query, SQL.Parameter("nomeperfil", UCase(nomeperfil))).Rows.Count > 0
    End Function

End Class

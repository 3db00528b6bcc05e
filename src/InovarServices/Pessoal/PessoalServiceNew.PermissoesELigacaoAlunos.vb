Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>
        ''' The read and the save both reach the DTO by reflection, as a property named "_" plus the
        ''' column name. Each entry must therefore be both a column of PermissoesExtraUtilizador and
        ''' such a property; a new right is added here once.
        ''' </summary>
        Private Shared ReadOnly ColunasPermissoes As String() = {"PodeApagarVencimentos", "PodeValidarPedidoAtualizDados", "PodeValidarJustifFaltas", "PodeValidarPedidoFerias",
            "PodeValidarPedidoTransfProc", "PodeValidarPedidoFaltas", "IgnoraGestaoProcessos", "AcessoAvaliacaoDesempenho", "PodeVerBotaoFNaListaPessoal"}

        ''' <summary>The extra rights of the user (and of their staff record, 0 when none); all off when none are saved.</summary>
        Public Function GetPermissoesExtraUtilizador(fkPessoal As Integer, pkUtilizador As Integer) As DALDTOsPESSOAL.DTOPermissoesExtraUtilizador
            ' Returned untouched when nothing is saved, so every right keeps the DTO's default.
            Dim dto As New DALDTOsPESSOAL.DTOPermissoesExtraUtilizador
            ' Only the user's rows are read, newest key first, and LIMIT 1 keeps just that one.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & String.Join(", ", ColunasPermissoes) & " FROM PermissoesExtraUtilizador WHERE Fk_Utilizador = @u ORDER BY PK_PermissoesExtraUtilizador DESC LIMIT 1",
                           SQL.Parameter("u", pkUtilizador))
            If dt.Rows.Count = 0 Then Return dto
            For Each c In ColunasPermissoes
                ' A NULL column leaves the default in place. A name with no matching property
                ' makes GetProperty return Nothing, and the call then throws.
                If Not IsDBNull(dt.Rows(0)(c)) Then GetType(DALDTOsPESSOAL.DTOPermissoesExtraUtilizador).GetProperty("_" & c).SetValue(dto, CBool(dt.Rows(0)(c)))
            Next
            Return dto
        End Function

        ''' <summary>Saves the user's extra rights (one row per user).</summary>
        Public Sub SaveUtilizadorComPermissaoExtra(fkPessoal As Integer, pkUtilizador As Integer, dto As DALDTOsPESSOAL.DTOPermissoesExtraUtilizador, utilizadorLog As String)
            ' The parameters for the user and the staff record come first; each right's parameter
            ' then gets the same name as its column.
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("u", pkUtilizador), SQL.Parameter("p", fkPessoal)}
            For Each c In ColunasPermissoes
                ps.Add(SQL.Parameter(c, GetType(DALDTOsPESSOAL.DTOPermissoesExtraUtilizador).GetProperty("_" & c).GetValue(dto)))
            Next
            ' The delete and insert run as one batch, which leaves a single row for the user. That
            ' row is the one the read then finds.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PermissoesExtraUtilizador WHERE Fk_Utilizador = @u; INSERT INTO PermissoesExtraUtilizador (Fk_Pessoal, Fk_Utilizador, " &
                  String.Join(", ", ColunasPermissoes) & ") VALUES (@p, @u, " & String.Join(", ", ColunasPermissoes.Select(Function(c) "@" & c)) & ")", ps.ToArray())
        End Sub

        ''' <summary>
        ''' Item1: the staff (teachers first), each with the pupils' program teacher of the same name
        ''' and that teacher's user; Item2: every teacher of the pupils' program who has a user.
        ''' </summary>
        Public Function GetLigacaoInovarPessoalInovarAlunos_Docentes() As Tuple(Of List(Of DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos), List(Of DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos))
            ' Teachers come from the Ident database and only when linked to a user greater than 0,
            ' ordered by name. A teacher linked to several users appears once per link.
            Dim professores = SQL.Q(SQL.BdItem.Ident, "SELECT p.Pk_Professor, IFNULL(p.Nome, ''), l.Fk_Utilizador FROM Professor p JOIN LigacaoUtilizadorProfessor l ON l.Fk_Professor = p.Pk_Professor " &
                                    "WHERE IFNULL(l.Fk_Utilizador, 0) > 0 ORDER BY p.Nome").Rows.Cast(Of DataRow).Select(Function(r) New DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos With {
                                        ._PKProfessor = CInt(r(0)), ._NomeProfessor = CStr(r(1)), ._FKUtilizadorProfessor = CInt(r(2)), ._Docente = True}).ToList()
            Dim pessoal As New List(Of DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos)
            ' "Docente = 'S'" yields 1, 0 or NULL. Sorting on it descending puts teachers first,
            ' then orders by name.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(Numproc, 0), IFNULL(Nome, ''), Docente = 'S', IFNULL(Fk_TabelaUtilizadores, 0) FROM Pessoal ORDER BY Docente = 'S' DESC, Nome").Rows
                ' A NULL teacher flag counts as not a teacher.
                Dim d As New DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos With {._PKPessoal = CInt(r(0)), ._Processo = CInt(r(1)), ._NomePessoal = CStr(r(2)),
                                                                                     ._Docente = Not IsDBNull(r(3)) AndAlso CBool(r(3)), ._FKUtilizadorPessoal = CInt(r(4))}
                ' The first choice is the teacher who has the same user. Staff with no user (0)
                ' never match this way.
                Dim p = professores.Find(Function(x) x._FKUtilizadorProfessor = d._FKUtilizadorPessoal AndAlso d._FKUtilizadorPessoal <> 0)
                ' Otherwise the first teacher whose name is equal, ignoring case, is taken.
                ' Because the list is in name order, the first of any repeated names wins.
                If p Is Nothing Then p = professores.Find(Function(x) String.Equals(x._NomeProfessor, d._NomePessoal, StringComparison.CurrentCultureIgnoreCase))
                If p IsNot Nothing Then
                    ' The teacher's key, name and user are copied onto the staff row, so later
                    ' changes to these fields stay on that row.
                    d._PKProfessor = p._PKProfessor : d._NomeProfessor = p._NomeProfessor : d._FKUtilizadorProfessor = p._FKUtilizadorProfessor
                End If
                ' A row counts as synced only when its user is set and equals the matched
                ' teacher's user. For example, staff user 12 matched by name to a teacher with
                ' user 15 is not synced.
                d._Sincronizado = d._FKUtilizadorPessoal <> 0 AndAlso d._FKUtilizadorPessoal = d._FKUtilizadorProfessor
                pessoal.Add(d)
            Next
            ' Item2 is the same teacher list, which the screen can offer as choices.
            Return Tuple.Create(pessoal, professores)
        End Function

        ''' <summary>Each staff member signs in with the user of the pupils' program teacher chosen for them.</summary>
        Public Sub AssociarUtilizadorAoDocenteFuncionario(lista As List(Of DALDTOsPESSOAL.DTOLigacaoUtilizadoresPessoalAlunos), utilizadorLog As String)
            For Each d In lista
                ' Whatever _FKUtilizadorProfessor holds is written, 0 included.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @u WHERE PK_Pessoal = @p", SQL.Parameter("u", d._FKUtilizadorProfessor), SQL.Parameter("p", d._PKPessoal))
            Next
        End Sub

    End Class

End Namespace

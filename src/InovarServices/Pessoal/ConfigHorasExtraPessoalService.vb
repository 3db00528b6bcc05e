Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The overtime hours set per staff member and month of a school's year (table PessoalHorasExtra).</summary>
    Public Class ConfigHorasExtraPessoalService

        Private Shared ReadOnly Colunas As String() = {"Horas1H_D", "Horas2H_D", "Horas1H_N", "Horas2H_N", "Horas1H_D_AA", "Horas2H_D_AA", "Horas1H_N_AA", "Horas2H_N_AA",
                                                       "Horas1D_L", "Horas2D_L", "Horas1N_L", "Horas2N_L", "Horas1D_LR", "Horas2D_LR", "Horas1N_LR", "Horas2N_LR"}

        ''' <summary>Every staff member by name, with the hours set for the month (key 0 and no hours when none are).</summary>
        Public Function GetConfiguracoes(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOConfHorasExtraPessoal)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, p.Numproc, p.Nome, h.* FROM Pessoal p LEFT JOIN PessoalHorasExtra h ON h.Fk_Pessoal = p.PK_Pessoal " &
                           "AND h.Fk_Escola = @e AND h.Ano = @a AND h.Mes = @m ORDER BY p.Nome", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                       Dim h = Colunas.Select(Function(c) VencimentosService.Numero(r(c))).ToArray()
                                                       Return New DTOConfHorasExtraPessoal(VencimentosService.Inteiro(r("Pk_PessoalHorasExtra")), CInt(r("PK_Pessoal")), Mes,
                                                           h(0), h(1), h(2), h(3), h(4), h(5), h(6), h(7), VencimentosService.Texto(r("Nome")), VencimentosService.Inteiro(r("Numproc")),
                                                           h(8), h(9), h(10), h(11), h(12), h(13), h(14), h(15))
                                                   End Function).ToList()
        End Function

        ''' <summary>Whether the person already has hours set for the month in another record than this one.</summary>
        Public Function ExisteConfiguracaoPessoal(IDEscola As Integer, Ano As Integer, Mes As Integer, FK_Pessoal As Integer, PK As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM PessoalHorasExtra WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND Fk_Pessoal = @p AND Pk_PessoalHorasExtra <> @pk",
                              SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("p", FK_Pessoal), SQL.Parameter("pk", PK)).Rows(0)(0)) > 0
        End Function

        ''' <summary>Saves a person's hours of the month: a new record for key 0, which takes the new key.</summary>
        Public Sub SaveConfiguracao(IDEscola As Integer, Ano As Integer, Info As DTOConfHorasExtraPessoal, LogUtilizadorIP As String)
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Info.Mes),
                                                                      SQL.Parameter("p", Info.Fk_Pessoal), SQL.Parameter("pk", Info.Pk_PessoalHorasExtra)}
            Dim h = Info.Horas()
            For i = 0 To Colunas.Length - 1
                ps.Add(SQL.Parameter(Colunas(i), h(i)))
            Next
            If Info.Pk_PessoalHorasExtra = 0 Then
                Info.Pk_PessoalHorasExtra = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO PessoalHorasExtra (Fk_Escola, Ano, Mes, Fk_Pessoal, " & String.Join(", ", Colunas) & ") VALUES (@e, @a, @m, @p, @" &
                                                       String.Join(", @", Colunas) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            Else
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalHorasExtra SET Mes = @m, Fk_Pessoal = @p, " & String.Join(", ", Colunas.Select(Function(c) c & " = @" & c)) &
                      " WHERE Pk_PessoalHorasExtra = @pk", ps.ToArray())
            End If
        End Sub

        ''' <summary>Saves the hours of each person of the list.</summary>
        Public Sub SaveConfiguracoes(IDEscola As Integer, Ano As Integer, Lista As List(Of DTOConfHorasExtraPessoal), LogUtilizadorIP As String)
            For Each info In Lista
                SaveConfiguracao(IDEscola, Ano, info, LogUtilizadorIP)
            Next
        End Sub

        ''' <summary>Deletes a record of hours; False when there was none with that key.</summary>
        Public Function DeleteConfiguracao(PK As Integer) As Boolean
            Return SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalHorasExtra WHERE Pk_PessoalHorasExtra = @pk", SQL.Parameter("pk", PK)) > 0
        End Function

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's INSS file of the multi-currency schools (MenuINSS, MenuINSS_Angola, JINSS): built from the saved salaries' INSS deductions (type 80), saved, edited line by line.</summary>
    Public Class INSSService

        ''' <summary>
        ''' Property names of DTOLinhaFicheiroINSS that are also the column names of
        ''' FicheiroINSSLinhas. Reading (CallByName Let), UPDATE and INSERT are all built from this
        ''' array, so a new field needs a property and a column with the same name.
        ''' </summary>
        Private Shared ReadOnly Colunas As String() = {"_FKPessoal", "_NumeroProcesso", "_NumeroDias", "_NomeBeneficiario", "_NumeroINSS", "_ValorRemuneracao", "_ValorSubFerias", "_ValorComissaoBonus",
            "_ValorTotal", "_TipoEvento", "_DataEvento", "_DescricaoEvento", "_Observacoes", "_RegistoManual", "_CategoriaProfissional", "_ValorDescontoFuncionario", "_ValorDescontoEntidade", "_TaxaFuncionario", "_TaxaEntidade"}

        ''' <summary>The saved file of the month; when none is saved, one line per worker with an INSS deduction in the month's salaries (the deduction's base as the pay), saved unless the month is locked.</summary>
        Public Function DaFicheiroINSS(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloqueado As Boolean, LogUtilizador As String, Angola As Boolean) As DTOFicheiroINSS
            Dim F As New DTOFicheiroINSS
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroINSS, NISSEntidade FROM FicheiroINSS WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If dt.Rows.Count > 0 Then
                F._PKFicheiroINSS = CInt(dt.Rows(0)(0)) : F._NISSEntidade = VencimentosService.Texto(dt.Rows(0)(1))
                ' The saved lines come back ordered by beneficiary name.
                For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroINSSLinhas WHERE FK_FicheiroINSS = @f ORDER BY `_NomeBeneficiario`", SQL.Parameter("f", F._PKFicheiroINSS)).Rows
                    Dim L As New DTOLinhaFicheiroINSS With {._PKLinhaFicheiroINSS = CInt(x("PK_LinhaFicheiroINSS")), ._PKFicheiroINSS = F._PKFicheiroINSS}
                    For Each c In Colunas
                        ' A NULL column is skipped, so that property keeps the DTO's default
                        ' instead of failing the assignment.
                        If Not IsDBNull(x(c)) Then CallByName(L, c, CallType.Let, x(c))
                    Next
                    F._FicheiroINSSValores.Add(L)
                Next
                ' Once a file is saved, it is returned as stored and the month's salaries are not
                ' read again. Salary changes only show after ApagaFicheiroINSS removes the file.
                Return F
            End If
            ' Keyed by FK_Pessoal, so all type 80 deduction rows of one worker in the month add up
            ' into a single line.
            Dim Linhas As New Dictionary(Of Integer, DTOLinhaFicheiroINSS)
            ' The beneficiary number comes from the deduction's own PessoalDescontos row, or else
            ' from the worker's first row for that deduction. The worker's rate is the salary
            ' line's rate unless it is NULL or 0, in which case the deduction's default rate is
            ' used.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, p.Numproc, p.Nome, COALESCE(pd.NumBeneficiario, (SELECT x.NumBeneficiario FROM PessoalDescontos x WHERE x.IDFuncionario = v.FK_Pessoal AND x.FK_Desconto = vd.FK_Desconto LIMIT 1)), " &
                "vd.Incidencia, vd.Valor, vd.ValorEntidade, COALESCE(NULLIF(vd.Taxa, 0), d.Taxa), d.TaxaEntidade " &
                "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                "LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = 80 ORDER BY p.Nome",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim pk = CInt(r(0))
                Dim L As DTOLinhaFicheiroINSS = Nothing
                If Not Linhas.TryGetValue(pk, L) Then
                    ' A new line starts with 30 days and event type "0" (none). Its rates come
                    ' from the worker's first row only, and later rows only add amounts.
                    L = New DTOLinhaFicheiroINSS(0, 0, pk, VencimentosService.Inteiro(r(1)), 30, VencimentosService.Texto(r(2)), VencimentosService.Texto(r(3)), 0, 0, 0, 0, "0", "", "", "", False, "", 0, 0,
                                                 VencimentosService.Numero(r(7)), VencimentosService.Numero(r(8)))
                    Linhas.Add(pk, L)
                End If
                ' The pay is the deduction's base, summed and rounded at each step. For example,
                ' bases of 500.00 and 250.005 give 750.01.
                L._ValorRemuneracao = GLOBAL_.UtilService.Arredonda(L._ValorRemuneracao + VencimentosService.Numero(r(4)), 2)
                ' Holiday pay and commissions stay 0 on generated lines, so the total equals the
                ' pay until someone edits the line.
                L._ValorTotal = GLOBAL_.UtilService.Arredonda(L._ValorRemuneracao + L._ValorSubFerias + L._ValorComissaoBonus, 2)
                ' The worker's and the entity's deduction amounts are accumulated the same way as
                ' the pay.
                L._ValorDescontoFuncionario = GLOBAL_.UtilService.Arredonda(L._ValorDescontoFuncionario + VencimentosService.Numero(r(5)), 2)
                L._ValorDescontoEntidade = GLOBAL_.UtilService.Arredonda(L._ValorDescontoEntidade + VencimentosService.Numero(r(6)), 2)
            Next
            F._FicheiroINSSValores.AddRange(Linhas.Values)
            ' A locked month, or a month without INSS deductions, returns the lines unsaved with
            ' PK 0, and nothing is written.
            If Bloqueado OrElse Linhas.Count = 0 Then Return F
            ' The insert and LAST_INSERT_ID() run as one command, so the id read is this insert's.
            F._PKFicheiroINSS = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroINSS (Fk_Escola, Ano, Mes, DataCriacao, Utilizador) VALUES (@e, @a, @m, NOW(), @u); SELECT LAST_INSERT_ID();",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("u", LogUtilizador)).Rows(0)(0))
            ' Every generated line has PK 0, so GuardaLinha inserts it and stores the new PK on
            ' it.
            For Each L In F._FicheiroINSSValores
                GuardaLinha(F._PKFicheiroINSS, L)
            Next
            Return F
        End Function

        ''' <summary>
        ''' Updates the line when it already has a PK and inserts it otherwise. It first sets the
        ''' line's file id to PK_Ficheiro.
        ''' </summary>
        Private Sub GuardaLinha(PK_Ficheiro As Integer, L As DTOLinhaFicheiroINSS)
            L._PKFicheiroINSS = PK_Ficheiro
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", L._PKLinhaFicheiroINSS), SQL.Parameter("f", PK_Ficheiro)}
            ' Each value parameter is named "c" plus the property name, matching the placeholders
            ' built from the same array below.
            ps.AddRange(Colunas.Select(Function(c) SQL.Parameter("c" & c, CallByName(L, c, CallType.Get))))
            If L._PKLinhaFicheiroINSS > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroINSSLinhas SET " & String.Join(", ", Colunas.Select(Function(c) "`" & c & "` = @c" & c)) & " WHERE PK_LinhaFicheiroINSS = @pk", ps.ToArray())
            Else
                ' The new PK is written back into L, so saving the same object again updates the
                ' row instead of adding another.
                L._PKLinhaFicheiroINSS = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroINSSLinhas (FK_FicheiroINSS, " & String.Join(", ", Colunas.Select(Function(c) "`" & c & "`")) & ") VALUES (@f, " &
                    String.Join(", ", Colunas.Select(Function(c) "@c" & c)) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            End If
        End Sub

        Public Function GravaLinhaFicheiroINSS(PK_Ficheiro As Integer, L As DTOLinhaFicheiroINSS, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' Saves the line and then stamps the file's DataAlteracao and user.
            ' DaUltimaDataAlteracaoFicheiroINSS reads that stamp.
            GuardaLinha(PK_Ficheiro, L)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroINSS SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroINSS = @f", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", PK_Ficheiro))
            Return L._PKLinhaFicheiroINSS
        End Function

        Public Sub ApagaLinhaFicheiroINSS(PK_Linha As Integer, NomeUtilizador As String)
            ' Only the line is deleted. The file's change date is not updated.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroINSSLinhas WHERE PK_LinhaFicheiroINSS = @l", SQL.Parameter("l", PK_Linha))
        End Sub

        Public Sub ApagaFicheiroINSS(PK_Ficheiro As Integer, NomeUtilizador As String)
            ' The lines are deleted before the file row, in a single command.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FicheiroINSSLinhas WHERE FK_FicheiroINSS = @f; DELETE FROM FicheiroINSS WHERE PK_FicheiroINSS = @f", SQL.Parameter("f", PK_Ficheiro))
        End Sub

        Public Sub UpdateNissEntidade(PK_Ficheiro As Integer, NISS As String, LogUtilizador As String)
            ' The entity's NISS is stored trimmed.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroINSS SET NISSEntidade = @n WHERE PK_FicheiroINSS = @f", SQL.Parameter("n", Trim(NISS)), SQL.Parameter("f", PK_Ficheiro))
        End Sub

        ''' <summary>The event types a line can carry ("0": none), from the TiposEventosINSS table.</summary>
        Public Function GetTiposEventosINSS() As Dictionary(Of String, String)
            ' If a Codigo appeared twice, ToDictionary would throw.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Codigo, Descricao FROM TiposEventosINSS ORDER BY Codigo", SQL.EmptyParam).Rows.Cast(Of DataRow)().ToDictionary(Function(r) CStr(r(0)), Function(r) VencimentosService.Texto(r(1)))
        End Function

        ''' <summary>
        ''' The file's text: one line per worker, fields separated by ";": INSS number, name, days, pay, holiday pay,
        ''' commissions/bonuses, total, event type, event date (points for decimals).
        ''' </summary>
        Public Function CriaFicheiroExportacaoINSS(Linhas As List(Of DTOLinhaFicheiroINSS)) As System.Text.StringBuilder
            Dim sb As New System.Text.StringBuilder
            ' V rounds to 2 places and prints with a decimal point whatever the culture. For
            ' example, 1234.5 becomes "1234.50".
            Dim V = Function(d As Double) GLOBAL_.UtilService.Arredonda(d, 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            For Each L In Linhas
                ' The total is recomputed from pay, holiday pay and commissions rather than taken
                ' from _ValorTotal. For example, 750.01, 0 and 100 print as
                ' 750.01;0.00;100.00;850.01.
                sb.Append(String.Join(";", L._NumeroINSS, L._NomeBeneficiario, L._NumeroDias, V(L._ValorRemuneracao), V(L._ValorSubFerias), V(L._ValorComissaoBonus),
                                      V(L._ValorRemuneracao + L._ValorSubFerias + L._ValorComissaoBonus), L._TipoEvento, L._DataEvento) & vbCrLf)
            Next
            ' Each line ends in CRLF, and an empty list yields an empty builder.
            Return sb
        End Function

        Public Function DaDataCriacaoFicheiroINSS(PK_Ficheiro As Integer) As String
            Return DataFicheiro(PK_Ficheiro, "DataCriacao")
        End Function

        Public Function DaUltimaDataAlteracaoFicheiroINSS(PK_Ficheiro As Integer) As String
            ' When the file was never changed, its creation date is returned.
            Return DataFicheiro(PK_Ficheiro, "COALESCE(DataAlteracao, DataCriacao)")
        End Function

        Private Function DataFicheiro(PK_Ficheiro As Integer, Coluna As String) As String
            ' Coluna is an SQL expression inserted into the query text. The two callers above pass
            ' fixed ones.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM FicheiroINSS WHERE PK_FicheiroINSS = @f", SQL.Parameter("f", PK_Ficheiro))
            ' An unknown file or a NULL date gives "". Otherwise the date is formatted dd-MM-yyyy
            ' HH:mm.
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm"))
        End Function

        Public Function DaUltimoMesGravadoFicheiroINSS(IDEscola As Integer, Ano As Integer) As Integer
            ' Returns the highest month of the year that has a saved INSS file for the school.
            Return VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Mes) FROM FicheiroINSS WHERE Fk_Escola = @e AND Ano = @a", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows(0)(0))
        End Function

    End Class

End Namespace

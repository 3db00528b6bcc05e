Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class BancosService

        ''' <summary>The banks by their four-digit code (table Bancos): code → name.</summary>
        Public Function DaListaBancos() As Dictionary(Of String, String)
            ' Each CodigoBanco must appear only once in Bancos, because ToDictionary throws on a
            ' repeated key.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT CodigoBanco, NomeBanco FROM Bancos").Rows.Cast(Of DataRow).ToDictionary(Function(r) r(0).ToString, Function(r) r(1).ToString)
        End Function

        ''' <summary>One line per worker paid in the month's saved salaries: his bank account and the pay, deductions and net amount, all and per funding source.</summary>
        Public Function LinhasDosVencimentos(IDEscola As Integer, Ano As Integer, Mes As Integer, ListaBancos As Dictionary(Of String, String)) As List(Of DTOLinhaFicheiroBanco)
            ' The lines are keyed by FK_Pessoal. The query returns one row per worker and funding
            ' source, and the rows of one worker must merge into a single line.
            Dim Linhas As New Dictionary(Of Integer, DTOLinhaFicheiroBanco)
            ' Grouping by funding source gives one set of sums per source. The ordering by name
            ' and then source sets the order in which a worker's sources are joined into
            ' Fonte_Financiamento.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT v.FK_Pessoal, p.Numproc, p.Nome, p.NIB, p.IBAN, p.Codigo_SWIFT, v.FonteFinanciamento, SUM(v.TotalAbonos), SUM(v.TotalDescontos), SUM(v.TotalReceber) " &
                "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m " &
                "GROUP BY v.FK_Pessoal, p.Numproc, p.Nome, p.NIB, p.IBAN, p.Codigo_SWIFT, v.FonteFinanciamento ORDER BY p.Nome, v.FonteFinanciamento",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim L As DTOLinhaFicheiroBanco = Nothing
                ' Only a worker's first row creates the line and identifies its bank. His later
                ' rows, one per further funding source, only add their amounts to that line.
                If Not Linhas.TryGetValue(CInt(r(0)), L) Then
                    L = New DTOLinhaFicheiroBanco With {.FK_Pessoal = CInt(r(0)), .Numero_Processo = VencimentosService.Inteiro(r(1)), .Nome_Funcionario = VencimentosService.Texto(r(2)),
                        .NIB_Funcionario = VencimentosService.Texto(r(3)), ._IBANFuncionario = VencimentosService.Texto(r(4)), ._BICSWIFTFuncionario = VencimentosService.Texto(r(5))}
                    IdentificaBanco(L, ListaBancos)
                    Linhas.Add(L.FK_Pessoal, L)
                End If
                Dim ff = CStr(r(6)), ab = VencimentosService.Numero(r(7)), de = VencimentosService.Numero(r(8)), re = VencimentosService.Numero(r(9))
                ' The source picks the bucket. The year's 242 code goes to the 242 fields, the
                ' year and month's 123 code to the 123 fields, and any other code to the 111
                ' fields. For example, rows for the 242 code and for one other code fill the 242
                ' and 111 fields, and both add to the totals.
                If ff = UtilVencimentosService.GetFF242(Ano) Then
                    L.Valor_242Abonos += ab : L.Valor_242Descontos += de : L.Valor_242Receber += re
                ElseIf ff = GLOBAL_.FFService.GetFF_123(Ano, Mes, "") Then
                    L.Valor_123Abonos += ab : L.Valor_123Descontos += de : L.Valor_123Receber += re
                Else
                    L.Valor_111Abonos += ab : L.Valor_111Descontos += de : L.Valor_111Receber += re
                End If
                ' Sources are joined with "/" in query order, so the two rows above give
                ' "242code/othercode".
                L.Fonte_Financiamento = If(L.Fonte_Financiamento = "", ff, L.Fonte_Financiamento & "/" & ff)
                ' The running totals are rounded to two places after each source is added. For
                ' example, 1000.5 and then 200.25 give Valor_Receber 1200.75.
                L.Valor_Abonos = GLOBAL_.UtilService.Arredonda(L.Valor_Abonos + ab, 2) : L.Valor_Descontos = GLOBAL_.UtilService.Arredonda(L.Valor_Descontos + de, 2) : L.Valor_Receber = GLOBAL_.UtilService.Arredonda(L.Valor_Receber + re, 2)
                ' A freshly built line has its current values equal to its totals. DaFicheiroBanco
                ' later overwrites the current values of saved lines with recomputed salaries, so
                ' that differences can be seen.
                L.ValorAbonos_Atual = L.Valor_Abonos : L.ValorDescontos_Atual = L.Valor_Descontos : L.ValorReceber_Atual = L.Valor_Receber
            Next
            Return Linhas.Values.ToList()
        End Function

        ''' <summary>The line's bank from its NIB (else its IBAN): the code, and its name in ListaBancos.</summary>
        Private Shared Sub IdentificaBanco(L As DTOLinhaFicheiroBanco, ListaBancos As Dictionary(Of String, String))
            ' A NIB longer than four characters gives its first four characters. Otherwise the
            ' IBAN gives its characters 5 to 8, skipping "PTnn", so "PT50123456…" gives "1234".
            ' With both empty the code is "", and the name becomes "BANCO NÃO IDENTIFICADO ()".
            L.Codigo_Banco = If(Len(Trim(L.NIB_Funcionario)) > 4, Mid(Trim(L.NIB_Funcionario), 1, 4), Mid(Trim(L._IBANFuncionario), 5, 4))
            ' A Nothing list or an unlisted code gives the unidentified-bank text, with the code
            ' shown in brackets.
            L.Nome_Banco = If(ListaBancos IsNot Nothing AndAlso ListaBancos.ContainsKey(L.Codigo_Banco), ListaBancos(L.Codigo_Banco), "BANCO NÃO IDENTIFICADO (" & L.Codigo_Banco & ")")
        End Sub

        ''' <summary>
        ''' This is the last month of the year that has a saved file header. MAX always yields one
        ''' row, so Rows(0) exists even for a year with no files, and its NULL value goes through
        ''' VencimentosService.Inteiro.
        ''' </summary>
        Public Function DaUltimoMesGravadoFicheiroBanco(IDEscola As Integer, Ano As Integer) As Integer
            Return VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(Mes_Ficheiro) FROM FicheiroBanco WHERE FK_Escola = @e AND Ano_Ficheiro = @a", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows(0)(0))
        End Function

        ''' <summary>
        ''' The header's creation date, formatted by DataFicheiroBanco.
        ''' </summary>
        Public Function DaDataCriacaoFicheiroBanco(PK_Ficheiro As Integer) As String
            Return DataFicheiroBanco(PK_Ficheiro, "DataCriacao")
        End Function

        ''' <summary>
        ''' A header that was never changed has a NULL DataAlteracao, so its creation date is shown
        ''' instead.
        ''' </summary>
        Public Function DaUltimaDataAlteracaoFicheiroBanco(PK_Ficheiro As Integer) As String
            Return DataFicheiroBanco(PK_Ficheiro, "COALESCE(DataAlteracao, DataCriacao)")
        End Function

        ''' <summary>
        ''' Coluna is pasted into the SQL text. Its only callers are the two methods above, each
        ''' passing a fixed expression. The result is "" when there is no such header or the value
        ''' is NULL.
        ''' </summary>
        Private Function DataFicheiroBanco(PK_Ficheiro As Integer, Coluna As String) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Coluna & " FROM FicheiroBanco WHERE PK_FicheiroBanco = @f", SQL.Parameter("f", PK_Ficheiro))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm"))
        End Function

        ''' <summary>Saves the file's header (a new one when the school's month has none); returns its key.</summary>
        Public Function GravaRegistoFicheiroBanco(PK_Ficheiro As Integer, IDEscola As Integer, Ano As Integer, Mes As Integer, Referencia As String, NIB As String, IBAN As String, SWIFT As String,
                                                  DataTransferencia As Date, LogUtilizador As String) As Integer
            ' With no key given, the school's month is looked up, so saving again updates the
            ' existing header instead of inserting a second one. A result of 0 still means insert.
            If PK_Ficheiro = 0 Then PK_Ficheiro = DaIDFicheiroBanco(IDEscola, Ano, Mes)
            ' One parameter array serves both statements. The update ignores school, year and
            ' month, and the insert ignores the key.
            Dim ps = {SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("r", Referencia), SQL.Parameter("n", NIB),
                      SQL.Parameter("i", IBAN), SQL.Parameter("s", SWIFT), SQL.Parameter("d", DataTransferencia), SQL.Parameter("u", LogUtilizador)}
            If PK_Ficheiro > 0 Then
                ' School, year, month and DataCriacao stay as first saved; only the account data,
                ' the date and the change stamp are replaced.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET Referencia_Escola = @r, NIB_Escola = @n, IBAN_Escola = @i, SWIFT_Escola = @s, Data_Transferencia = @d, DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroBanco = @f", ps)
                Return PK_Ficheiro
            End If
            ' The insert and LAST_INSERT_ID run in one batch, so the key read back is that of this
            ' insert.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroBanco (FK_Escola, Ano_Ficheiro, Mes_Ficheiro, Referencia_Escola, NIB_Escola, IBAN_Escola, SWIFT_Escola, Data_Transferencia, DataCriacao, Utilizador) " &
                                "VALUES (@e, @a, @m, @r, @n, @i, @s, @d, NOW(), @u); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
        End Function

        ''' <summary>Saves a line (a new one when its key is 0); a line edited by hand (Manual) goes under the bank of its NIB (else its IBAN), as a
        ''' built line already is; returns its key.</summary>
        Public Function GravaLinhaFicheiroBanco(PK_Ficheiro As Integer, L As DTOLinhaFicheiroBanco, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' A hand-edited line may carry a new NIB or IBAN, so its bank is worked out again with
            ' a fresh bank list. Built lines were already identified in LinhasDosVencimentos.
            If Manual Then IdentificaBanco(L, DaListaBancos())
            ' The saved columns are the DTO's property names. Every property other than the key
            ' and the _Atual values needs a same-named column in LinhaFicheiroBanco, or the
            ' statement fails. The _Atual values are never stored.
            Dim cols = GetType(DTOLinhaFicheiroBanco).GetProperties().Select(Function(p) p.Name).Where(Function(n) n <> "PK_LinhaFicheiro" AndAlso Not n.EndsWith("_Atual")).ToList()
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", L.PK_LinhaFicheiro), SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("u", NomeUtilizador)}
            ' Each column gets a parameter named "p" plus the property name, holding the
            ' property's value read through CallByName.
            ps.AddRange(cols.Select(Function(c) SQL.Parameter("p" & c, CallByName(L, c, CallType.Get))))
            If L.PK_LinhaFicheiro > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE LinhaFicheiroBanco SET " & String.Join(", ", cols.Select(Function(c) "`" & c & "` = @p" & c)) & " WHERE PK_LinhaFicheiro = @pk", ps.ToArray())
            Else
                ' The new key is written back onto L, so the caller's object now refers to the
                ' saved row, and a later save updates it.
                L.PK_LinhaFicheiro = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO LinhaFicheiroBanco (FK_FicheiroBanco, " & String.Join(", ", cols.Select(Function(c) "`" & c & "`")) & ") VALUES (@f, " &
                                                String.Join(", ", cols.Select(Function(c) "@p" & c)) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            End If
            ' Only manual edits stamp the header's change time and user. Lines saved while
            ' DaFicheiroBanco builds a file leave the header as just created.
            If Manual Then SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroBanco = @f", ps.ToArray())
            Return L.PK_LinhaFicheiro
        End Function

        Public Sub ApagaLinhaFicheiroBanco(PK_Linha As Integer, NomeUtilizador As String)
            ' The header is stamped before the delete because the subquery finds the header
            ' through the line. After the delete it would find nothing.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroBanco = (SELECT FK_FicheiroBanco FROM LinhaFicheiroBanco WHERE PK_LinhaFicheiro = @l); " &
                  "DELETE FROM LinhaFicheiroBanco WHERE PK_LinhaFicheiro = @l", SQL.Parameter("u", NomeUtilizador), SQL.Parameter("l", PK_Linha))
        End Sub

        ''' <summary>Deletes the saved file: the next load rebuilds it from the salaries (Recalcular).</summary>
        Public Sub ApagaFicheiroBanco(PK_Ficheiro As Integer, NomeUtilizador As String)
            ' The lines are removed before their header, so no line is left pointing at a deleted
            ' header.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM LinhaFicheiroBanco WHERE FK_FicheiroBanco = @f; DELETE FROM FicheiroBanco WHERE PK_FicheiroBanco = @f", SQL.Parameter("f", PK_Ficheiro))
        End Sub

        ''' <summary>Records which file was made from the month's bank file, when and by whom.</summary>
        Public Sub GravaRegistoGerouFicheiroBanco(Descricao As String, F As DTOFicheiroBanco, Linhas As Object, NomeUtilizador As String)
            ' The key comes from the DTO, or is looked up for the school's month when it is 0. If
            ' the month has no saved header the lookup gives 0, and no row is updated.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET DataGeracao = NOW(), DescricaoGeracao = @d, Utilizador = @u WHERE PK_FicheiroBanco = @f",
                  SQL.Parameter("d", Descricao), SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", If(F.PK_FicheiroBanco > 0, F.PK_FicheiroBanco, DaIDFicheiroBanco(F.FK_Escola, F.Ano_Ficheiro, F.Mes_Ficheiro))))
        End Sub

    End Class

End Namespace

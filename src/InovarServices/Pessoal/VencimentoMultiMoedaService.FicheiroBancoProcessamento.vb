Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's bank transfer file of a multi-currency school, kept in FicheiroBanco/LinhaFicheiroBanco with each line's currency.</summary>
    Partial Public Class VencimentoMultiMoedaService

        ''' <summary>
        ''' One BancosService shared by the methods below for the file's key, dates, deletions and
        ''' header saving.
        ''' </summary>
        Private ReadOnly sBancos As New BancosService

        ''' <summary>
        ''' The saved file of the month, or (none saved) one line a saved salary: a worker with an account in the school's currency
        ''' (Pessoal._IBANMultiMoeda) is paid there the net pay at the month's exchange rate, the others in EURO. Each line's
        ''' current amount is what the salary gives now. A locked month shows only what was saved.
        ''' </summary>
        Public Function GetFicheiroBanco(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloquear As Boolean, ListaBancos As Dictionary(Of String, String), SiglaMoeda As String, LogUtilizador As String) As DTOFicheiroBancoMultiMoeda
            Return GetFicheiroBanco(IDEscola, Ano, Mes, Bloquear, SiglaMoeda, LogUtilizador)
        End Function

        Public Function GetFicheiroBanco(IDEscola As Integer, Ano As Integer, Mes As Integer, Bloquear As Boolean, SiglaMoeda As String, LogUtilizador As String) As DTOFicheiroBancoMultiMoeda
            ' DaIDFicheiroBanco gives the key of the month's saved file. A value above 0 means a
            ' header exists, and the following block relies on that.
            Dim F As New DTOFicheiroBancoMultiMoeda With {._IDEscola = IDEscola, ._Ano = Ano, ._Mes = Mes, ._PKFicheiroBanco = sBancos.DaIDFicheiroBanco(IDEscola, Ano, Mes)}
            ' The salary lines are always computed, even when a file is saved, so that each saved
            ' line can be compared with what the salaries give now.
            Dim atuais = LinhasDosVencimentos(IDEscola, Ano, Mes, SiglaMoeda)
            If F._PKFicheiroBanco > 0 Then
                ' Rows(0) expects the header row for this key to exist, because its key came from
                ' DaIDFicheiroBanco.
                Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT Referencia_Escola, IBAN_Escola, SWIFT_Escola, Data_Transferencia FROM FicheiroBanco WHERE PK_FicheiroBanco = @f", SQL.Parameter("f", F._PKFicheiroBanco)).Rows(0)
                F._ReferenciaEscola = VencimentosService.Texto(h(0)) : F._IBANEscola = VencimentosService.Texto(h(1)) : F._SWIFTEscola = VencimentosService.Texto(h(2))
                ' A missing transfer date becomes an empty string; any other date is shown as
                ' dd-MM-yyyy.
                F._DataTransferencia = If(IsDBNull(h(3)), "", CDate(h(3)).ToString("dd-MM-yyyy"))
                For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT l.PK_LinhaFicheiro, l.FK_Pessoal, l.Numero_Processo, l.Nome_Funcionario, l.NIF_Funcionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l.Moeda, l.Valor_Receber " &
                                                   "FROM LinhaFicheiroBanco l WHERE l.FK_FicheiroBanco = @f ORDER BY l.Nome_Funcionario", SQL.Parameter("f", F._PKFicheiroBanco)).Rows
                    Dim L As New DTOLinhaFicheiroBancoMultiMoeda With {._PKLinhaFicheiro = CInt(r(0)), ._FKPessoal = VencimentosService.Inteiro(r(1)), ._NumeroProcesso = VencimentosService.Inteiro(r(2)),
                        ._NomeFuncionario = VencimentosService.Texto(r(3)), ._NIFFuncionario = VencimentosService.Texto(r(4)), ._IBANFuncionario = VencimentosService.Texto(r(5)),
                        ._BICSWIFTFuncionario = VencimentosService.Texto(r(6)), ._Moeda = VencimentosService.Texto(r(7)), ._ValorReceber = VencimentosService.Numero(r(8))}
                    ' Matching is on both worker and currency. A worker saved in EURO who now has
                    ' a multi-currency IBAN appears in atuais under SiglaMoeda, so no match is
                    ' found and the current amount becomes 0.
                    Dim A = atuais.Find(Function(x) x._FKPessoal = L._FKPessoal AndAlso x._Moeda = L._Moeda)
                    L._ValorReceberAtual = If(A Is Nothing, 0, A._ValorReceber)
                    F._ListaVencimentos.Add(L)
                Next
            End If
            ' A file saved without lines (only its header) shows the salaries' lines, as one not saved.
            If F._ListaVencimentos.Count = 0 AndAlso Not Bloquear Then F._ListaVencimentos = atuais
            ' When the month is locked and its file has no lines, the list stays empty. When no
            ' file is saved, the header fields keep their defaults.
            Return F
        End Function

        Private Function LinhasDosVencimentos(IDEscola As Integer, Ano As Integer, Mes As Integer, SiglaMoeda As String) As List(Of DTOLinhaFicheiroBancoMultiMoeda)
            ' The rate is 0 when no rate is set for this month or an earlier one, which makes
            ' every other-currency amount 0.
            Dim taxa = GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes)
            Dim L As New List(Of DTOLinhaFicheiroBancoMultiMoeda)
            ' Grouping per worker adds up TotalReceber across that worker's salaries of the month,
            ' giving one line per worker.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.FK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, p.IBAN, p.Codigo_SWIFT, p._NIFMultiMoeda, p._IBANMultiMoeda, p._BICSWIFTMultiMoeda, SUM(v.TotalReceber) " &
                                               "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m " &
                                               "GROUP BY v.FK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, p.IBAN, p.Codigo_SWIFT, p._NIFMultiMoeda, p._IBANMultiMoeda, p._BICSWIFTMultiMoeda ORDER BY p.Nome",
                                               SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                Dim receber = VencimentosService.Numero(r(9))
                Dim linha As New DTOLinhaFicheiroBancoMultiMoeda With {._FKPessoal = CInt(r(0)), ._NumeroProcesso = VencimentosService.Inteiro(r(1)), ._NomeFuncionario = VencimentosService.Texto(r(2))}
                ' A non-blank _IBANMultiMoeda chooses the other currency. Then the NIF, IBAN and
                ' BIC all come from the multi-currency fields; otherwise all three come from the
                ' normal fields.
                If VencimentosService.Texto(r(7)).Trim() <> "" Then
                    linha._NIFFuncionario = VencimentosService.Texto(r(6)) : linha._IBANFuncionario = VencimentosService.Texto(r(7)) : linha._BICSWIFTFuncionario = VencimentosService.Texto(r(8))
                    ' Rounded to whole units. For example, 812.40 net at a rate of 350 gives
                    ' 284340.
                    linha._Moeda = SiglaMoeda : linha._ValorReceber = UtilService.Arredonda(receber * taxa, 0)
                Else
                    linha._NIFFuncionario = VencimentosService.Texto(r(3)) : linha._IBANFuncionario = VencimentosService.Texto(r(4)) : linha._BICSWIFTFuncionario = VencimentosService.Texto(r(5))
                    ' The literal "EURO" has to equal the Moeda stored on saved lines for the
                    ' matching in GetFicheiroBanco to find them.
                    linha._Moeda = "EURO" : linha._ValorReceber = receber
                End If
                ' On freshly computed lines the current amount equals the amount, so no difference
                ' shows.
                linha._ValorReceberAtual = linha._ValorReceber
                L.Add(linha)
            Next
            Return L
        End Function

        Public Function GetDataCriacaoFicheiroBanco(PK_Ficheiro As Integer) As String
            Return sBancos.DaDataCriacaoFicheiroBanco(PK_Ficheiro)
        End Function

        Public Function GetUltimaDataAlteracaoFicheiroBanco(PK_Ficheiro As Integer) As String
            Return sBancos.DaUltimaDataAlteracaoFicheiroBanco(PK_Ficheiro)
        End Function

        Public Sub DeleteLinhaFicheiroBanco(PK_Linha As Integer, NomeUtilizador As String)
            sBancos.ApagaLinhaFicheiroBanco(PK_Linha, NomeUtilizador)
        End Sub

        Public Sub DeleteFicheiroBanco(PK_Ficheiro As Integer, NomeUtilizador As String)
            sBancos.ApagaFicheiroBanco(PK_Ficheiro, NomeUtilizador)
        End Sub

        ''' <summary>Saves the file's header; returns its key.</summary>
        Public Function SaveRegistoFicheiroBanco(PK_Ficheiro As Integer, IDEscola As Integer, Ano As Integer, Mes As Integer, Referencia As String, IBAN As String, SWIFT As String, DataTransferencia As Date, LogUtilizador As String) As Integer
            ' SaveRegistoGerouFicheiroBanco calls this with key 0 and keeps the returned key as
            ' the file's key.
            Return sBancos.GravaRegistoFicheiroBanco(PK_Ficheiro, IDEscola, Ano, Mes, Referencia, "", IBAN, SWIFT, DataTransferencia, LogUtilizador)
        End Function

        ''' <summary>Saves a line (a new one when its key is 0) in the month's file; returns its key.</summary>
        Public Function SaveLinhaFicheiroBanco(PK_Ficheiro As Integer, L As DTOLinhaFicheiroBancoMultiMoeda, Manual As Boolean, NomeUtilizador As String, LogUtilizador As String) As Integer
            ' One parameter array serves the UPDATE, the INSERT and the header stamp below. Each
            ' statement uses only the names it needs.
            Dim ps = {SQL.Parameter("pk", L._PKLinhaFicheiro), SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("p", L._FKPessoal), SQL.Parameter("n", L._NumeroProcesso), SQL.Parameter("nome", L._NomeFuncionario),
                      SQL.Parameter("nif", L._NIFFuncionario), SQL.Parameter("iban", L._IBANFuncionario), SQL.Parameter("bic", L._BICSWIFTFuncionario), SQL.Parameter("moeda", L._Moeda),
                      SQL.Parameter("v", L._ValorReceber), SQL.Parameter("u", NomeUtilizador)}
            ' A key above 0 updates the existing line, leaving its FK_FicheiroBanco unchanged. Key
            ' 0 inserts a new line into the given file.
            If L._PKLinhaFicheiro > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE LinhaFicheiroBanco SET FK_Pessoal = @p, Numero_Processo = @n, Nome_Funcionario = @nome, NIF_Funcionario = @nif, _IBANFuncionario = @iban, " &
                      "_BICSWIFTFuncionario = @bic, Moeda = @moeda, Valor_Receber = @v WHERE PK_LinhaFicheiro = @pk", ps)
            Else
                ' LAST_INSERT_ID in the same batch returns the new key. It is written back into L,
                ' so saving the same object again updates it instead of inserting a duplicate.
                L._PKLinhaFicheiro = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO LinhaFicheiroBanco (FK_FicheiroBanco, FK_Pessoal, Numero_Processo, Nome_Funcionario, NIF_Funcionario, _IBANFuncionario, _BICSWIFTFuncionario, Moeda, Valor_Receber) " &
                                                 "VALUES (@f, @p, @n, @nome, @nif, @iban, @bic, @moeda, @v); SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            End If
            ' Only manual edits stamp the header's change date and user. The automatic saves in
            ' SaveRegistoGerouFicheiroBanco pass False.
            If Manual Then SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroBanco = @f", ps)
            Return L._PKLinhaFicheiro
        End Function

        ''' <summary>Records which file was made from the month's bank file; a file not yet saved is saved first with its lines.</summary>
        Public Sub SaveRegistoGerouFicheiroBanco(Descricao As String, F As DTOFicheiroBancoMultiMoeda, NomeUtilizador As String)
            ' An unsaved file (key 0) is saved first: the header with today as the transfer date,
            ' then each line. The header key is kept on F and each line key is written back into
            ' its line object.
            If F._PKFicheiroBanco = 0 Then
                F._PKFicheiroBanco = SaveRegistoFicheiroBanco(0, F._IDEscola, F._Ano, F._Mes, F._ReferenciaEscola, F._IBANEscola, F._SWIFTEscola, Date.Today, NomeUtilizador)
                For Each L In F._ListaVencimentos
                    SaveLinhaFicheiroBanco(F._PKFicheiroBanco, L, False, NomeUtilizador, NomeUtilizador)
                Next
            End If
            ' Stamps the generation time, its description and the user on the header, whether it
            ' was just created or already existed.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroBanco SET DataGeracao = NOW(), DescricaoGeracao = @d, Utilizador = @u WHERE PK_FicheiroBanco = @f",
                  SQL.Parameter("d", Descricao), SQL.Parameter("u", NomeUtilizador), SQL.Parameter("f", F._PKFicheiroBanco))
        End Sub

        ''' <summary>The month's processed values (JProcessarMultiMoeda) over the salaries' lines: the rate's date, and each saved line's base pay then, proportions and final amounts.</summary>
        Private Shared Function AplicaGravado(dto As DTOMultiMoeda, IDEscola As Integer, Ano As Integer, Mes As Integer) As DTOMultiMoeda
            ' Looks up the month's saved processing header; zero rows means the month was never
            ' processed.
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_MultiMoeda, DataTaxaCambio FROM VencimentosMultiMoeda WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' The rate date falls back to today when nothing is saved or the saved date is NULL.
            dto._DataTaxaCambio = If(h.Rows.Count = 0 OrElse IsDBNull(h.Rows(0)(1)), Date.Today, CDate(h.Rows(0)(1)))
            For Each l In dto._LinhasVencimento
                ' Empty reference types default to "V" (a fixed amount) before the early return,
                ' so unsaved months get them too.
                If l._ValorReferenciaTipo = "" Then l._ValorReferenciaTipo = "V"
                If l._ValorReferenciaTipoSFN = "" Then l._ValorReferenciaTipoSFN = "V"
            Next
            If h.Rows.Count = 0 Then Return dto
            dto._PKMultiMoeda = CInt(h.Rows(0)(0))
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM VencimentosMultiMoedaLinhas WHERE FK_MultiMoeda = @pk", SQL.Parameter("pk", dto._PKMultiMoeda)).Rows
                ' Saved lines are matched to salaries through FK_Vencimento. A saved line whose
                ' salary is not in the list is ignored, and a salary with no saved line keeps its
                ' computed values.
                Dim l = dto._LinhasVencimento.Find(Function(x) x._PKMultiMoedaVecimentoLinha = CInt(r("FK_Vencimento")))
                If l Is Nothing Then Continue For
                ' _VencimentoBase becomes the base saved at processing time, while
                ' _VencimentoBaseAtual keeps the current base, so the two can be compared.
                l._VencimentoBase = VencimentosService.Numero(r("VencimentoBase"))
                l._ValorReferencia = VencimentosService.Numero(r("ValorReferencia")) : l._ValorReferenciaTipo = VencimentosService.Texto(r("ValorReferenciaTipo"))
                l._ValorReferenciaSFN = VencimentosService.Numero(r("ValorReferenciaSFN")) : l._ValorReferenciaTipoSFN = VencimentosService.Texto(r("ValorReferenciaTipoSFN"))
                l._ValorVencimentoEuro = VencimentosService.Numero(r("ValorVencimentoEuro")) : l._ValorVencimentoOutraMoeda = VencimentosService.Numero(r("ValorVencimentoOutraMoeda"))
            Next
            Return dto
        End Function

        ''' <summary>Saves the month's processing: the exchange rate and its date, and each line's proportions and final amounts with the base pay they were worked on.</summary>
        Public Sub SaveVencimentoOutraMoeda(Dto As DTOMultiMoeda, IDEscola As Integer, Ano As Integer, Mes As Integer, LogUtilizador As String)
            ' One parameter array serves the rate upsert, the header upsert and the key lookup.
            Dim ps = {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("t", Dto._TaxaCambio), SQL.Parameter("d", Dto._DataTaxaCambio), SQL.Parameter("u", LogUtilizador)}
            ' Both inserts fall back to an update on a duplicate key. On update the header keeps
            ' DataCriacao and refreshes only the rate date, DataAlteracao and the user.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosTaxaCambio (Fk_Escola, Ano, Mes, Taxa) VALUES (@e, @a, @m, @t) ON DUPLICATE KEY UPDATE Taxa = @t;" &
                  "INSERT INTO VencimentosMultiMoeda (Fk_Escola, Ano, Mes, DataTaxaCambio, DataCriacao, DataAlteracao, Utilizador) VALUES (@e, @a, @m, @d, NOW(), NOW(), @u) " &
                  "ON DUPLICATE KEY UPDATE DataTaxaCambio = @d, DataAlteracao = NOW(), Utilizador = @u", ps)
            ' The key is read back by school, year and month because the upsert does not return it
            ' when it updated an existing row.
            Dto._PKMultiMoeda = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_MultiMoeda FROM VencimentosMultiMoeda WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", ps).Rows(0)(0))
            ' All the month's lines are deleted and then reinserted, so a line absent from Dto is
            ' no longer saved.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosMultiMoedaLinhas WHERE FK_MultiMoeda = @pk", SQL.Parameter("pk", Dto._PKMultiMoeda))
            For Each l In Dto._LinhasVencimento
                ' The base stored is _VencimentoBaseAtual, the current base, which AplicaGravado
                ' later loads back as _VencimentoBase.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosMultiMoedaLinhas (FK_MultiMoeda, FK_Vencimento, VencimentoBase, ValorReferencia, ValorReferenciaTipo, ValorReferenciaSFN, ValorReferenciaTipoSFN, " &
                      "ValorVencimentoEuro, ValorVencimentoOutraMoeda) VALUES (@pk, @v, @b, @r, @rt, @s, @st, @eu, @om)", SQL.Parameter("pk", Dto._PKMultiMoeda), SQL.Parameter("v", l._PKMultiMoedaVecimentoLinha),
                      SQL.Parameter("b", l._VencimentoBaseAtual), SQL.Parameter("r", l._ValorReferencia), SQL.Parameter("rt", l._ValorReferenciaTipo), SQL.Parameter("s", l._ValorReferenciaSFN),
                      SQL.Parameter("st", l._ValorReferenciaTipoSFN), SQL.Parameter("eu", l._ValorVencimentoEuro), SQL.Parameter("om", l._ValorVencimentoOutraMoeda))
            Next
        End Sub

        ''' <summary>When the month's processing was saved and last changed, and by whom; empty when it never was.</summary>
        Public Function GetTextoLogCriacaoAlteracao(PK_MultiMoeda As Integer) As String
            Dim h = SQL.Q(SQL.BdItem.Pessoal, "SELECT DataCriacao, DataAlteracao, Utilizador FROM VencimentosMultiMoeda WHERE PK_MultiMoeda = @pk", SQL.Parameter("pk", PK_MultiMoeda))
            ' No header with this key gives an empty string, so the caller shows no log.
            If h.Rows.Count = 0 Then Return ""
            ' Both dates are formatted dd-MM-yyyy HH:mm and the user is taken from Utilizador.
            Return "Criado em " & CDate(h.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm") & ", ultima alteração em " & CDate(h.Rows(0)(1)).ToString("dd-MM-yyyy HH:mm") & " (" & VencimentosService.Texto(h.Rows(0)(2)) & ")"
        End Function

        ''' <summary>Drops a salary's saved processing: its line is worked out again from the salary.</summary>
        Public Sub DeleteLinhaVencimentoMultiMoeda(PK_Linha As Integer, LogUtilizador As String)
            ' Deletes by salary key. The next GetVencimentoMultiMoeda then finds no saved line for
            ' it and keeps the values computed from the salary.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM VencimentosMultiMoedaLinhas WHERE FK_Vencimento = @pk", SQL.Parameter("pk", PK_Linha))
        End Sub

        ''' <summary>
        ''' Splits the base pay and the family allowance (SFN) between euros and the other currency: a reference of type "%" keeps that
        ''' percentage in euros, one of type "V" that amount; the rest goes at the exchange rate to the other currency. Returns (euros, other currency).
        ''' </summary>
        Public Function GenerateProporcao(VencimentoBase As Double, TaxaCambio As Double, ValorReferencia As Double, ValorReferenciaTipo As String, AbonoOutraMoeda As Double,
                                          SFN As Double, SFNOutraMoeda As Double, ValorReferenciaSFN As Double, ValorReferenciaTipoSFN As String) As Tuple(Of Double, Double)
            ' A type of "%" takes that percentage of the total in euros; any other type takes
            ' Valor itself as the euro amount.
            Dim Euro = Function(Total As Double, Valor As Double, Tipo As String) If(Tipo = "%", Total * Valor / 100, Valor)
            Dim EuroBase = Euro(VencimentoBase, ValorReferencia, ValorReferenciaTipo), EuroSFN = Euro(SFN, ValorReferenciaSFN, ValorReferenciaTipoSFN)
            ' Example: base 1000 with 30 "%" gives 300 euros, and SFN 100 with 20 "V" gives 20
            ' euros. Euros = 320, and the other currency = (700 + 80) × rate, so 1560 at a rate of
            ' 2. Both results are rounded to 2 places.
            Return Tuple.Create(UtilService.Arredonda(EuroBase + EuroSFN, 2), UtilService.Arredonda((VencimentoBase - EuroBase + SFN - EuroSFN) * TaxaCambio, 2))
        End Function

    End Class

End Namespace

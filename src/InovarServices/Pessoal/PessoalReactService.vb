Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The React project (Diversos » Exportação Dados » React): the school's axes, the staff assigned to each axis in a school year
    ''' with their monthly hours, and the FSE03 cost lines of each month. All of it stays in the school's database.
    ''' </summary>
    Public Class PessoalReactService

        ''' <summary>An axis of the project.</summary>
        Public Class DTOReactEixo
            ''' <summary>
            ''' Filled from PK_ReactEixo; _Descricao stays "" when the row's description is NULL
            ''' (see Txt).
            ''' </summary>
            Public Property _PKReactEixo As Integer
            Public Property _Descricao As String = ""
        End Class

        ''' <summary>The month columns of PessoalReact, September first; index = position in the school year.</summary>
        Private Shared ReadOnly Meses As String() = {"Setembro", "Outubro", "Novembro", "Dezembro", "Janeiro", "Fevereiro", "Marco", "Abril", "Maio", "Junho", "Julho", "Agosto"}

        ''' <summary>
        ''' Maps a calendar month (1-12) to its column in Meses: (Mes + 3) Mod 12 gives September 9
        ''' → 0 "Setembro", December 12 → 3 "Dezembro", January 1 → 4 "Janeiro" and August 8 → 11
        ''' "Agosto".
        ''' </summary>
        Private Shared Function ColunaMes(Mes As Integer) As String
            Return Meses((Mes + 3) Mod 12)
        End Function

        ''' <summary>
        ''' Reads a column value as text: Nothing and DBNull both become "".
        ''' </summary>
        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        End Function

        ''' <summary>
        ''' Reads a column value as a number: Nothing and DBNull become 0, and any other value goes
        ''' through CDbl, so a non-numeric value throws.
        ''' </summary>
        Private Shared Function Num(v As Object) As Double
            Return If(v Is Nothing OrElse IsDBNull(v), 0, CDbl(v))
        End Function

        ''' <summary>
        ''' Lists only the school's own axes, sorted by description, and reads the columns by
        ''' position (0 key, 1 description).
        ''' </summary>
        Public Function GetEixos(IDEscola As Integer) As List(Of DTOReactEixo)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_ReactEixo, Descricao FROM ReactEixo WHERE FK_Escola = @e ORDER BY Descricao", SQL.Parameter("e", IDEscola)).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOReactEixo With {._PKReactEixo = CInt(r(0)), ._Descricao = Txt(r(1))}).ToList
        End Function

        ''' <summary>The staff in functions at some time of the school year (September AnoLetivo to August).</summary>
        Public Function GetListagemPessoalParaMenu(AnoLetivo As Integer) As List(Of DTOListaPessoal)
            ' Only the end of functions is checked: a record counts when it has no cessation date
            ' or one on or after 1 September of AnoLetivo, e.g. AnoLetivo 2023 keeps someone who
            ' left on 15-10-2023. A NULL process number becomes 0.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente FROM Pessoal WHERE Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= @ini ORDER BY Nome",
                         SQL.Parameter("ini", New Date(AnoLetivo, 9, 1))).Rows.Cast(Of DataRow).Select(Function(r) New DTOListaPessoal With {
                            .PK_Pessoal = CInt(r(0)), .NumProcesso = CInt(If(IsDBNull(r(1)), 0, r(1))), .Nome = Txt(r(2)), .Docente = Txt(r(3))}).ToList
        End Function

        ''' <summary>The staff assigned to the axis in the school year with their hours; with ComDatas (the Horas screen, which locks the months by them), their dates in the year too.</summary>
        Public Function GetPessoalReact(AnoLetivo As Integer, FKEixo As Integer, ComDatas As Boolean) As List(Of DTOPessoalReact)
            ' Last day of the school year (31 August of the next calendar year), the bound for
            ' showing a cessation date.
            Dim fim As New Date(AnoLetivo + 1, 8, 31)
            ' The inner join keeps only assignments whose staff record exists; r.* brings
            ' TotalHoras and one column per entry of Meses.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT r.*, p.Numproc, p.Nome, p.Docente, p.Data_CessacaoFuncao FROM PessoalReact r JOIN Pessoal p ON p.PK_Pessoal = r.FK_Pessoal " &
                "WHERE r.AnoLetivo = @a AND r.FK_ReactEixo = @e ORDER BY p.Nome", SQL.Parameter("a", AnoLetivo), SQL.Parameter("e", FKEixo)).Rows.Cast(Of DataRow).Select(
                Function(r)
                    Dim d As New DTOPessoalReact With {._PKPessoalReact = CInt(r("PK_PessoalReact")), ._FKPessoal = CInt(r("FK_Pessoal")), ._Processo = CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc"))),
                        ._Nome = Txt(r("Nome")), ._Docente = Txt(r("Docente"))}
                    ' _DataFimRB is set only with ComDatas and only for a cessation on or before
                    ' fim; a later or missing cessation leaves it at the DTO's default, so the
                    ' screen sees no end inside the year.
                    If ComDatas AndAlso Not IsDBNull(r("Data_CessacaoFuncao")) AndAlso CDate(r("Data_CessacaoFuncao")) <= fim Then d._DataFimRB = CDate(r("Data_CessacaoFuncao"))
                    d._TotalHoras = Num(r("TotalHoras"))
                    ' Each month column is copied by reflection into the DTO property "_" & month
                    ' (e.g. column Marco → _Marco). Meses, the table's columns and
                    ' DTOPessoalReact's properties must therefore share these names; a missing
                    ' property makes GetProperty return Nothing and SetValue fail.
                    For Each m In Meses
                        GetType(DTOPessoalReact).GetProperty("_" & m).SetValue(d, Num(r(m)))
                    Next
                    Return d
                End Function).ToList
        End Function

        ''' <summary>Assigns to the axis exactly the staff of LPK (others lose their assignment and hours for the year).</summary>
        Public Sub SavePessoalReact_Afeto(AnoLetivo As Integer, FKEixo As Integer, LPK As List(Of Integer), LogUtilizador As String)
            ' First step: drop the axis' assignments for the year whose staff is not in LPK,
            ' together with their hours. The keys are Integers joined into the SQL text; an empty
            ' LPK becomes NOT IN (0), which removes every assignment of the axis and year.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalReact WHERE AnoLetivo = @a AND FK_ReactEixo = @e AND FK_Pessoal NOT IN (" & If(LPK.Count = 0, "0", String.Join(",", LPK)) & ")",
                  SQL.Parameter("a", AnoLetivo), SQL.Parameter("e", FKEixo))
            For Each pk In LPK
                ' Second step: insert only the missing pairs. The NOT EXISTS guard leaves an
                ' existing row and its hours untouched, and stops a key repeated in LPK from
                ' adding a second row.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalReact (AnoLetivo, FK_ReactEixo, FK_Pessoal, DataAlteracao, UtilizadorLog) SELECT @a, @e, @p, NOW(), @u FROM DUAL " &
                      "WHERE NOT EXISTS (SELECT 1 FROM PessoalReact WHERE AnoLetivo = @a AND FK_ReactEixo = @e AND FK_Pessoal = @p)",
                      SQL.Parameter("a", AnoLetivo), SQL.Parameter("e", FKEixo), SQL.Parameter("p", pk), SQL.Parameter("u", LogUtilizador))
            Next
        End Sub

        ''' <summary>Saves the hours of the axis' staff.</summary>
        Public Sub SavePessoalReact(AnoLetivo As Integer, FKEixo As Integer, Lista As List(Of DTOPessoalReact), LogUtilizador As String)
            ' Runs one UPDATE per DTO, by its PessoalReact key. A key with no row changes nothing,
            ' so the rows must exist first (SavePessoalReact_Afeto creates them).
            For Each d In Lista
                Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", d._PKPessoalReact), SQL.Parameter("t", d._TotalHoras), SQL.Parameter("u", LogUtilizador)}
                ' Adds one parameter per month, named as the month and read from the DTO property
                ' "_" & month. The SET clause below is built from the same Meses list, so
                ' "Setembro = @Setembro" pairs each column with its parameter.
                ps.AddRange(Meses.Select(Function(m) SQL.Parameter(m, GetType(DTOPessoalReact).GetProperty("_" & m).GetValue(d))))
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalReact SET TotalHoras = @t, " & String.Join(", ", Meses.Select(Function(m) m & " = @" & m)) &
                      ", DataAlteracao = NOW(), UtilizadorLog = @u WHERE PK_PessoalReact = @pk", ps.ToArray)
            Next
        End Sub

        ''' <summary>
        ''' Shared by both log getters and expects a one-row table of (date, user). No row or a NULL
        ''' date gives ""; otherwise a change at 2024-03-05 14:07 by user X gives "Última alteração:
        ''' 05-03-2024 14:07 (X)".
        ''' </summary>
        Private Shared Function UltimaAlteracao(dt As DataTable) As String
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return "Última alteração: " & CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm") & " (" & Txt(dt.Rows(0)(1)) & ")"
        End Function

        ''' <summary>
        ''' Takes the newest change among the axis' assignments for the year. MySQL's DESC order
        ''' puts NULL dates last, so the result is blank only when no row has a date.
        ''' </summary>
        Public Function GetLogPessoalReact(AnoLetivo As Integer, FKEixo As Integer) As String
            Return UltimaAlteracao(SQL.Q(SQL.BdItem.Pessoal, "SELECT DataAlteracao, UtilizadorLog FROM PessoalReact WHERE AnoLetivo = @a AND FK_ReactEixo = @e ORDER BY DataAlteracao DESC LIMIT 1",
                                         SQL.Parameter("a", AnoLetivo), SQL.Parameter("e", FKEixo)))
        End Function

        ''' <summary>The general accounting accounts the FSE03 lines can be charged to: (account, description, type).</summary>
        Public Function GetContasContabReact() As List(Of Tuple(Of String, String, String))
            ' Reads the columns by position into (Conta, Descricao, Tipo); NULLs become "".
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Conta, Descricao, Tipo FROM ReactContasContab ORDER BY Conta").Rows.Cast(Of DataRow).Select(Function(r) Tuple.Create(Txt(r(0)), Txt(r(1)), Txt(r(2)))).ToList
        End Function

        ''' <summary>
        ''' The month's FSE03 lines of the axis: the saved ones, or, for a month not saved, one per assigned staff member from the month's
        ''' pay (bank files), the entity's Social Security/CGA rate, 35 weekly hours and the React hours of the month; the hourly cost is
        ''' ((pay + SS/CGA) x 14 + meal allowance x 11) / (weekly hours x 48), as the screen computes it.
        ''' </summary>
        Public Function GetPessoalReactFSE03(FKEixo As Integer, Ano As Integer, Mes As Integer, AnoLetivo As Integer, Tipo As Integer) As List(Of DTOReactFSE03)
            ' Saved lines take precedence. The staff fields (NIF, NISS, ID number, category) come
            ' from Pessoal at read time; the money and document fields come from the saved row.
            Dim gravadas = SQL.Q(SQL.BdItem.Pessoal, "SELECT f.*, p.Nome, p.NumContribuinte, p.NumeroSS_DescontaCGA, p.NumeroIdentificacao, p.Docente FROM PessoalReactFSE03 f JOIN Pessoal p ON p.PK_Pessoal = f.FK_Pessoal " &
                "WHERE f.FK_ReactEixo = @e AND f.Ano = @a AND f.Mes = @m ORDER BY p.Nome", SQL.Parameter("e", FKEixo), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If gravadas.Rows.Count > 0 Then
                ' _TotalReceberVencimento is not stored separately and is refilled with the saved
                ' Vencimento. _Docente becomes True only for the text "S".
                Return gravadas.Rows.Cast(Of DataRow).Select(Function(r) New DTOReactFSE03 With {._PKPessoalReactFSE03 = CInt(r("PK_PessoalReactFSE03")), ._FKPessoal = CInt(r("FK_Pessoal")),
                    ._Nome = Txt(r("Nome")), ._NIF = Txt(r("NumContribuinte")), ._NISS = Txt(r("NumeroSS_DescontaCGA")), ._NumeroCC = Txt(r("NumeroIdentificacao")), ._Docente = Txt(r("Docente")) = "S",
                    ._Vencimento = Num(r("Vencimento")), ._TotalReceberVencimento = Num(r("Vencimento")), ._TaxaSSCGA = Num(r("TaxaSSCGA")), ._ValorSSCGA = Num(r("ValorSSCGA")),
                    ._SubRefeicaoDia = Num(r("SubRefeicaoDia")), ._SubRefeicaoNumDias = CInt(Num(r("SubRefeicaoNumDias"))), ._SubRefeicaoTotal = Num(r("SubRefeicaoTotal")),
                    ._HorasVencimento = Num(r("HorasVencimento")), ._CHPOPH = Num(r("CHPOPH")), ._HorasMensais = Num(r("HorasMensais")), ._TotalImputado = Num(r("TotalImputado")),
                    ._Tipo = Txt(r("Tipo")), ._ContaContabGeral = Txt(r("ContaContabGeral")), ._NumLancContabGeral = Txt(r("NumLancContabGeral")), ._NDocComprovDespesa = Txt(r("NDocComprovDespesa")),
                    ._DataDocComprovDespesa = Txt(r("DataDocComprovDespesa")), ._TipoDocDespesa = Txt(r("TipoDocDespesa")), ._NDocComprovPagamento = Txt(r("NDocComprovPagamento")),
                    ._DataComprovPagamento = Txt(r("DataComprovPagamento")), ._TipoDocPagamento = Txt(r("TipoDocPagamento"))}).ToList
            End If
            ' Computed path: the accounts are read once, only so that each line can be flagged
            ' when the list is empty.
            Dim contas = GetContasContabReact()
            ' Builds one line per staff member assigned to the axis in AnoLetivo. Ano and Mes are
            ' the calendar month, used for the bank files and, through ColunaMes, to pick the
            ' month's hours.
            Return GetPessoalReact(AnoLetivo, FKEixo, True).Select(Function(p)
                ' For each person, reads the identifiers and the entity's rate (the SS rate when
                ' not NULL, else CGA, else 0). The pay is the sum of Valor_Abonos over that
                ' person's bank file lines for year Ano and month Mes, or 0 when there are none.
                ' Rows(0) exists because GetPessoalReact only returns joined Pessoal rows.
                Dim d = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.NumContribuinte, p.NumeroSS_DescontaCGA, p.NumeroIdentificacao, COALESCE(p.DescontoEntidade_SS, p.DescontoEntidade_CGA, 0), " &
                    "(SELECT COALESCE(SUM(l.Valor_Abonos), 0) FROM LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco WHERE l.FK_Pessoal = p.PK_Pessoal AND b.Ano_Ficheiro = @a AND b.Mes_Ficheiro = @m) " &
                    "FROM Pessoal p WHERE p.PK_Pessoal = @p", SQL.Parameter("p", p._FKPessoal), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows(0)
                ' Weekly hours start at 35; the meal-allowance fields are not filled here and keep
                ' the DTO's defaults.
                Dim l As New DTOReactFSE03 With {._FKPessoal = p._FKPessoal, ._Nome = p._Nome, ._Docente = p._Docente = "S", ._NIF = Txt(d(0)), ._NISS = Txt(d(1)), ._NumeroCC = Txt(d(2)),
                    ._TaxaSSCGA = Num(d(3)), ._Vencimento = Num(d(4)), ._TotalReceberVencimento = Num(d(4)), ._HorasVencimento = 35,
                    ._HorasMensais = CDbl(GetType(DTOPessoalReact).GetProperty("_" & ColunaMes(Mes)).GetValue(p))}
                ' Entity contribution, rounded to cents: pay 1000 at 23.75 % gives 237.5.
                ' Math.Round rounds midpoints to even.
                l._ValorSSCGA = Math.Round(l._Vencimento * l._TaxaSSCGA / 100, 2)
                ' Hourly cost over 48 weeks of HorasVencimento hours. With 1000 pay, 237.5 SS and
                ' no meal allowance: (1237.5 × 14) / (35 × 48) = 17325 / 1680 = 10.3125 → 10.31.
                ' When pay plus contribution is zero, the result is 0 and no division is made.
                l._CHPOPH = If(l._Vencimento + l._ValorSSCGA = 0, 0, Math.Round(((l._Vencimento + l._ValorSSCGA) * 14 + l._SubRefeicaoTotal * 11) / (l._HorasVencimento * 48), 2))
                ' Amount charged is the hourly cost × the React hours of the month, e.g. 10.31 ×
                ' 20 = 206.2.
                l._TotalImputado = Math.Round(l._CHPOPH * l._HorasMensais, 2)
                ' The lines are still returned; the message only marks each one.
                If contas.Count = 0 Then l._ErroLigacaoContabilidade = "Não há contas da contabilidade geral para o React"
                Return l
            End Function).ToList
        End Function

        ''' <summary>Replaces the month's saved lines of the axis.</summary>
        Public Sub savePessoalReactFSE03(FKEixo As Integer, Ano As Integer, Mes As Integer, Lista As List(Of DTOReactFSE03), LogUtilizador As String)
            ' Replaces rather than merges: all saved lines of the axis and month go first, then
            ' the list is inserted. An empty list leaves the month unsaved, so
            ' GetPessoalReactFSE03 computes it again.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", FKEixo), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            For Each l In Lista
                ' Identity fields (name, NIF, NISS, ID number), _TotalReceberVencimento and the
                ' accounting error are not stored. Text fields go through Txt, so Nothing is
                ' written as "".
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalReactFSE03 (FK_ReactEixo, Ano, Mes, FK_Pessoal, Vencimento, TaxaSSCGA, ValorSSCGA, SubRefeicaoDia, SubRefeicaoNumDias, SubRefeicaoTotal, " &
                      "HorasVencimento, CHPOPH, HorasMensais, TotalImputado, Tipo, ContaContabGeral, NumLancContabGeral, NDocComprovDespesa, DataDocComprovDespesa, TipoDocDespesa, " &
                      "NDocComprovPagamento, DataComprovPagamento, TipoDocPagamento, DataAlteracao, UtilizadorLog) VALUES (@e, @a, @m, @p, @v, @t, @vs, @sd, @sn, @st, @hv, @ch, @hm, @ti, " &
                      "@tipo, @conta, @lanc, @nd, @dd, @td, @np, @dp, @tp, NOW(), @u)",
                      SQL.Parameter("e", FKEixo), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("p", l._FKPessoal), SQL.Parameter("v", l._Vencimento), SQL.Parameter("t", l._TaxaSSCGA),
                      SQL.Parameter("vs", l._ValorSSCGA), SQL.Parameter("sd", l._SubRefeicaoDia), SQL.Parameter("sn", l._SubRefeicaoNumDias), SQL.Parameter("st", l._SubRefeicaoTotal),
                      SQL.Parameter("hv", l._HorasVencimento), SQL.Parameter("ch", l._CHPOPH), SQL.Parameter("hm", l._HorasMensais), SQL.Parameter("ti", l._TotalImputado),
                      SQL.Parameter("tipo", Txt(l._Tipo)), SQL.Parameter("conta", Txt(l._ContaContabGeral)), SQL.Parameter("lanc", Txt(l._NumLancContabGeral)), SQL.Parameter("nd", Txt(l._NDocComprovDespesa)),
                      SQL.Parameter("dd", Txt(l._DataDocComprovDespesa)), SQL.Parameter("td", Txt(l._TipoDocDespesa)), SQL.Parameter("np", Txt(l._NDocComprovPagamento)),
                      SQL.Parameter("dp", Txt(l._DataComprovPagamento)), SQL.Parameter("tp", Txt(l._TipoDocPagamento)), SQL.Parameter("u", LogUtilizador))
            Next
        End Sub

        ''' <summary>
        ''' Same lookup as GetLogPessoalReact, over the month's FSE03 lines; the parameters come in
        ''' the order Ano, Mes, FKEixo.
        ''' </summary>
        Public Function GetLogPessoalReactFSE03(Ano As Integer, Mes As Integer, FKEixo As Integer) As String
            Return UltimaAlteracao(SQL.Q(SQL.BdItem.Pessoal, "SELECT DataAlteracao, UtilizadorLog FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e AND Ano = @a AND Mes = @m ORDER BY DataAlteracao DESC LIMIT 1",
                                         SQL.Parameter("e", FKEixo), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)))
        End Function

        ''' <summary>Deletes the month's saved lines (the month is then computed again); Log names who asked.</summary>
        Public Sub DeletePessoalReactFS03(FKEixo As Integer, Ano As Integer, Mes As Integer, Log As String)
            ' Same delete as the first step of savePessoalReactFSE03, with no insert after it.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", FKEixo), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
        End Sub

        ''' <summary>The months of DT (ID "ano##mes", Value) that have saved FSE03 lines for the axis.</summary>
        Public Function GetListaMesesGravados(DT As DataTable, FKEixo As Integer) As DataTable
            ' Keys of the saved months are built as CONCAT(Ano, '##', Mes) with the month unpadded
            ' (e.g. 2024##3). DT's ID column must use the same form to match.
            Dim gravados = SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT CONCAT(Ano, '##', Mes) FROM PessoalReactFSE03 WHERE FK_ReactEixo = @e", SQL.Parameter("e", FKEixo)).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
            ' Clone copies only DT's columns; ImportRow then copies each matching row, keeping
            ' DT's order.
            Dim res = DT.Clone()
            For Each r As DataRow In DT.Rows
                If gravados.Contains(r("ID").ToString) Then res.ImportRow(r)
            Next
            Return res
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The DGAEP/SIOE maps and the Ministry of Finance's collection (Gestão » Min. Finanças): base
    ''' pay of the month from the processed salaries, the supplements and ratings the school records
    ''' for it (ExpMinFinancas and its lines) and the log of the files exported.
    ''' </summary>
    Partial Public Class DGAEPService

        ''' <summary>
        ''' Each staff member paid in the month (Vencimentos), the base pay (the base-pay lines paid, as in
        ''' SIOE map 3.1) summed over the funding sources, with career (teaching or general), category,
        ''' last pay position and level.
        ''' </summary>
        Public Function GetFinancasRemuneracao(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOFinancasRemuneracao)
            ' Groups the month's Vencimentos rows of the school by staff member and sums the
            ' expression SQLBasePaga builds for alias v, so a person paid from two funding sources
            ' gives one line with both amounts added. IFNULL turns a sum over no matching lines
            ' into 0. Staff with no Vencimentos row for that school, year and month are left out.
            ' Posicao and Nivel come from the person's PessoalEscaloes row with the latest
            ' DataAlteracao, and are "" when there is none. The LEFT JOIN keeps people without a
            ' category, with Categoria "".
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.PK_Pessoal, IFNULL(p.Numproc, 0) AS Numproc, IFNULL(p.Nome, '') AS Nome, IFNULL(p.NumContribuinte, '') AS Nif, IFNULL(SUM(" & SQLBasePaga("v") & "), 0) AS Remuneracao, " &
                "IF(p.Docente = 'S', 'Docente', 'Não Docente') AS Carreira, IFNULL(c.Categoria, '') AS Categoria, " &
                "IFNULL((SELECT e.Escalao FROM PessoalEscaloes e WHERE e.IDFuncionario = p.PK_Pessoal ORDER BY e.DataAlteracao DESC LIMIT 1), '') AS Posicao, " &
                "IFNULL((SELECT CAST(e.Indice AS CHAR) FROM PessoalEscaloes e WHERE e.IDFuncionario = p.PK_Pessoal ORDER BY e.DataAlteracao DESC LIMIT 1), '') AS Nivel " &
                "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, p.NumContribuinte, p.Docente, c.Categoria ORDER BY p.Nome",
                SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes))
            ' The query's IFNULLs give every converted column a value, so these conversions never
            ' meet DBNull; Nivel comes as text because the query casts Indice to CHAR.
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOsPESSOAL.DTOFinancasRemuneracao With {
                ._PKPessoal = CInt(r("PK_Pessoal")), ._NumProcesso = CInt(r("Numproc")), ._Nome = CStr(r("Nome")), ._Nif = CStr(r("Nif")), ._Remuneracao = CDbl(r("Remuneracao")),
                ._Carreira = CStr(r("Carreira")), ._Categoria = CStr(r("Categoria")), ._Posicao = CStr(r("Posicao")), ._Nivel = CStr(r("Nivel"))}).ToList()
        End Function

        ''' <summary>
        ''' Finds the key of the school's collection for that year and month. It returns 0 when none
        ''' is recorded, and the first row when several match.
        ''' </summary>
        Private Function DaPKExpMinFinancas(idEscola As Integer, ano As Integer, mes As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_ExpMinFinancas FROM ExpMinFinancas WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The SIOE code recorded for the school's collection of that month; "" when none.</summary>
        Public Function GetExpFinancasCodigoSIOE(idEscola As Integer, ano As Integer, mes As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT CodigoSIOE FROM ExpMinFinancas WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes))
            ' Returns "" both when no collection exists and when the recorded code is NULL.
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>Records (or updates) the school's collection of that month with its SIOE code; returns its key.</summary>
        Public Function SaveExpMinFinancas(idEscola As Integer, ano As Integer, mes As Integer, codigoSIOE As String, utilizadorLog As String) As Integer
            ' Looks up the school, year and month before writing. While every write goes through
            ' this method, each school and month keeps a single ExpMinFinancas row.
            Dim pk = DaPKExpMinFinancas(idEscola, ano, mes)
            If pk <> 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE ExpMinFinancas SET CodigoSIOE = @c, Utilizador = @u, DataAlteracao = NOW() WHERE Pk_ExpMinFinancas = @pk",
                      SQL.Parameter("c", codigoSIOE), SQL.Parameter("u", utilizadorLog), SQL.Parameter("pk", pk))
                ' An existing collection keeps its key and only changes its SIOE code, user and
                ' change date.
                Return pk
            End If
            ' The INSERT and LAST_INSERT_ID run as one batch on the same connection, so Rows(0)(0)
            ' is the key just generated.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO ExpMinFinancas (Fk_Escola, Ano, Mes, CodigoSIOE, Utilizador, DataAlteracao) VALUES (@e, @a, @m, @c, @u, NOW()); SELECT LAST_INSERT_ID();",
                              SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("c", codigoSIOE), SQL.Parameter("u", utilizadorLog)).Rows(0)(0))
        End Function

        ''' <summary>The supplements saved for the month's collection, and for each paid staff member without one a blank line (key 0).</summary>
        Public Function GetFinancasSuplementos(idEscola As Integer, ano As Integer, mes As Integer, remuneracoes As List(Of DALDTOsPESSOAL.DTOFinancasRemuneracao)) As List(Of DALDTOsPESSOAL.DTOFinancasSuplemento)
            ' Reads all saved supplements of the month once, ordered by key, so each person's
            ' lines come back in the order they were inserted.
            Dim gravados = SQL.Q(SQL.BdItem.Pessoal, "SELECT s.* FROM ExpMinSuplementos s JOIN ExpMinFinancas f ON f.Pk_ExpMinFinancas = s.Fk_ExpMinFinancas WHERE f.Fk_Escola = @e AND f.Ano = @a AND f.Mes = @m ORDER BY s.Pk_ExpMinSuplemento",
                                 SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes)).Rows.Cast(Of DataRow).ToList()
            Dim lista As New List(Of DALDTOsPESSOAL.DTOFinancasSuplemento)
            ' The order of the output follows remuneracoes, that is by name, and not the saved
            ' rows. Saved supplements of people missing from remuneracoes are not returned.
            For Each p In remuneracoes
                ' Picks this person's saved rows; a person with two saved supplements gives two
                ' lines, one per row.
                Dim dele = gravados.Where(Function(r) CInt(r("Fk_Pessoal")) = p._PKPessoal).ToList()
                ' Someone with nothing saved still gets one editable line, with key 0, frequency
                ' 12 and no amount.
                If dele.Count = 0 Then lista.Add(New DALDTOsPESSOAL.DTOFinancasSuplemento With {._PKPessoal = p._PKPessoal, ._NumProcesso = p._NumProcesso, ._Nome = p._Nome, ._Nif = p._Nif, ._Frequencia = 12})
                For Each r In dele
                    lista.Add(New DALDTOsPESSOAL.DTOFinancasSuplemento With {._PKExpMinSuplemento = CInt(r("Pk_ExpMinSuplemento")), ._PKPessoal = p._PKPessoal, ._NumProcesso = p._NumProcesso,
                              ._Nome = p._Nome, ._Nif = p._Nif, ._DesignacaoSuplemento = CStr(r("Designacao")), ._Frequencia = CInt(r("Frequencia")), ._Montante = CDbl(r("Montante")),
                              ._TipoMovimento = CStr(r("TipoMovimento"))})
                Next
            Next
            Return lista
        End Function

        ''' <summary>The ratings saved for the month's collection, and a blank line (key 0) for each paid staff member without them.</summary>
        Public Function GetFinancasDesempenho(idEscola As Integer, ano As Integer, mes As Integer, remuneracoes As List(Of DALDTOsPESSOAL.DTOFinancasRemuneracao)) As List(Of DALDTOsPESSOAL.DTOFinancasDesempenho)
            ' ToDictionary keys the month's ratings by Fk_Pessoal. Each staff member may have at
            ' most one rating row in the collection, because a repeated Fk_Pessoal makes
            ' ToDictionary throw an ArgumentException.
            Dim gravados = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.* FROM ExpMinDesempenho d JOIN ExpMinFinancas f ON f.Pk_ExpMinFinancas = d.Fk_ExpMinFinancas WHERE f.Fk_Escola = @e AND f.Ano = @a AND f.Mes = @m",
                                 SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes)).Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("Fk_Pessoal")))
            ' Reads a rating column as text and turns NULL into "".
            Dim txt = Function(r As DataRow, c As String) If(IsDBNull(r(c)), "", CStr(r(c)))
            ' Gives one line per paid person: the saved ratings with their key when there are any,
            ' else a line with key 0 and no ratings set.
            Return remuneracoes.Select(Function(p) If(gravados.ContainsKey(p._PKPessoal),
                New DALDTOsPESSOAL.DTOFinancasDesempenho With {._PKFinancasDesempenho = CInt(gravados(p._PKPessoal)("Pk_ExpMinDesempenho")), ._PKPessoal = p._PKPessoal, ._NumProcesso = p._NumProcesso, ._Nome = p._Nome, ._Nif = p._Nif,
                    ._Avaliacao2011 = txt(gravados(p._PKPessoal), "Avaliacao2011"), ._Avaliacao2012 = txt(gravados(p._PKPessoal), "Avaliacao2012"), ._Avaliacao2013 = txt(gravados(p._PKPessoal), "Avaliacao2013")},
                New DALDTOsPESSOAL.DTOFinancasDesempenho With {._PKPessoal = p._PKPessoal, ._NumProcesso = p._NumProcesso, ._Nome = p._Nome, ._Nif = p._Nif})).ToList()
        End Function

        ''' <summary>Replaces the supplements of the collection by the grid's lines.</summary>
        Public Sub SaveExpMinSuplementos(fkExpMinFinancas As Integer, lista As List(Of DALDTOsPESSOAL.DTOFinancasSuplemento), utilizadorLog As String)
            ' Deletes every saved line first and then inserts the list as given, so the old
            ' Pk_ExpMinSuplemento keys are not kept. Lines with key 0 are inserted like any other,
            ' including blank ones. fkExpMinFinancas is the collection key that SaveExpMinFinancas
            ' returns.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ExpMinSuplementos WHERE Fk_ExpMinFinancas = @f", SQL.Parameter("f", fkExpMinFinancas))
            For Each s In lista
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExpMinSuplementos (Fk_ExpMinFinancas, Fk_Pessoal, Designacao, Frequencia, Montante, TipoMovimento) VALUES (@f, @p, @d, @q, @m, @t)",
                      SQL.Parameter("f", fkExpMinFinancas), SQL.Parameter("p", s._PKPessoal), SQL.Parameter("d", s._DesignacaoSuplemento), SQL.Parameter("q", s._Frequencia),
                      SQL.Parameter("m", s._Montante), SQL.Parameter("t", s._TipoMovimento))
            Next
        End Sub

        ''' <summary>Replaces the ratings of the collection by the grid's lines.</summary>
        Public Sub SaveExpMinDesempenho(fkExpMinFinancas As Integer, lista As List(Of DALDTOsPESSOAL.DTOFinancasDesempenho), utilizadorLog As String)
            ' Uses the same delete-then-insert replacement as the supplements, one row per line of
            ' the list. The line keys (_PKFinancasDesempenho) are not written, so each save
            ' creates new keys.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ExpMinDesempenho WHERE Fk_ExpMinFinancas = @f", SQL.Parameter("f", fkExpMinFinancas))
            For Each d In lista
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExpMinDesempenho (Fk_ExpMinFinancas, Fk_Pessoal, Avaliacao2011, Avaliacao2012, Avaliacao2013) VALUES (@f, @p, @a1, @a2, @a3)",
                      SQL.Parameter("f", fkExpMinFinancas), SQL.Parameter("p", d._PKPessoal), SQL.Parameter("a1", d._Avaliacao2011), SQL.Parameter("a2", d._Avaliacao2012), SQL.Parameter("a3", d._Avaliacao2013))
            Next
        End Sub

        ''' <summary>Keeps a file exported for the collection (remunerations, supplements or ratings; the others Nothing).</summary>
        Public Sub SaveExpMinLOG(fkExpMinFinancas As Integer, ficheiroRemuneracoes As Byte(), ficheiroSuplementos As Byte(), ficheiroDesempenho As Byte(), utilizadorLog As String)
            ' Each call adds a new log row and never replaces an earlier one. The file parameters
            ' not being exported are passed as Nothing.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExpMinLOG (Fk_ExpMinFinancas, FicheiroRemuneracoes, FicheiroSuplementos, FicheiroDesempenho, Utilizador, Data) VALUES (@f, @r, @s, @d, @u, NOW())",
                  SQL.Parameter("f", fkExpMinFinancas), SQL.Parameter("r", ficheiroRemuneracoes), SQL.Parameter("s", ficheiroSuplementos), SQL.Parameter("d", ficheiroDesempenho), SQL.Parameter("u", utilizadorLog))
        End Sub

    End Class

End Namespace

Imports System.Text
Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The municipality exports (MenuFuncionariosMunicipios, MenuMunicipioSIGA_V2, JNumMunicipio): the staff lists and absences sent to the municipality, and the flags and numbers kept for it on Pessoal.</summary>
    Partial Public Class PessoalMunicipiosService

        Private Const FuncionarioAtivo As String = "(p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao >= CURDATE())"

        ''' <summary>
        ''' Builds the text placed inside the "IN (...)" clauses, e.g. {3, 7} gives "3,7". Each
        ''' value passes through CInt(...).ToString, so only integer text reaches the SQL. Nothing
        ''' or an empty list gives "0", which keeps the clause valid SQL as IN (0).
        ''' </summary>
        Private Shared Function Lista(pks As IEnumerable(Of Integer)) As String
            Return If(pks Is Nothing OrElse Not pks.Any, "0", String.Join(",", pks.Select(Function(x) CInt(x).ToString)))
        End Function

        ''' <summary>
        ''' Turns Nothing and DBNull into an empty string and anything else into its ToString, so
        ''' the string fields filled from these queries never end up Nothing.
        ''' </summary>
        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        End Function

        ''' <summary>The staff for the export grid: Docente holds the municipality number, Campo_Extra the "export" flag (True/False), _CampoExtra2 the "abonado por esta escola" flag.</summary>
        Public Function GetListaPessoalExportar(Ano As Integer) As List(Of DTOListaPessoal)
            ' The year filter keeps staff who left during or after Ano, while Ativo is worked out
            ' against today. Someone who left earlier in the current year is therefore listed, but
            ' with _FuncionarioAtivo False. COALESCE makes an unset export or abonado flag read as
            ' 0.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.PK_Pessoal, p.Numproc, p.Nome, p.NumeroFuncionarioMunicipio, p.NumContribuinte, p.Email, COALESCE(p.ExportarParaMunicipio, 0) AS Exp, " &
                "COALESCE(p.AbonadoPorEstaEscola, 0) AS Abonado, " & FuncionarioAtivo & " AS Ativo FROM Pessoal p " &
                "WHERE p.Data_CessacaoFuncao IS NULL OR YEAR(p.Data_CessacaoFuncao) >= @ano ORDER BY p.Nome", SQL.Parameter("ano", Ano))
            ' A Numproc that is NULL becomes 0. Campo_Extra gets the text "True" or "False" from
            ' CBool of the 0/1 flag, not the number itself.
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DTOListaPessoal With {
                .PK_Pessoal = CInt(r("PK_Pessoal")), .NumProcesso = CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc"))), .Nome = Txt(r("Nome")),
                .Docente = Txt(r("NumeroFuncionarioMunicipio")), .NIF_Funcionario = Txt(r("NumContribuinte")), .E_Mail = Txt(r("Email")),
                .Campo_Extra = CBool(r("Exp")).ToString, ._CampoExtra2 = CBool(r("Abonado")), ._FuncionarioAtivo = CBool(r("Ativo"))}).ToList
        End Function

        ''' <summary>Pessoal.xls: one line per chosen staff member, with the age at the end of the year.</summary>
        Public Function GetListaPessoal(Ano As Integer, LPK As List(Of Integer)) As DataTable
            ' Idade is @ano minus the birth year, so it is the age reached by the end of Ano. For
            ' example, someone born in October 1980 shows 44 for Ano 2024 even in January. An
            ' empty LPK gives IN (0).
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc AS Processo, p.NumeroFuncionarioMunicipio AS NumeroMunicipio, p.Nome, p.Sexo, p.DataNascimento, " &
                "@ano - YEAR(p.DataNascimento) AS Idade, p.Docente, p.NumContribuinte AS NIF, p.NumeroIdentificacao, p.Morada, p.Telef, p.Telemovel, p.Email, " &
                "p.IBAN, p.NumeroSS_DescontaCGA AS NumeroSS_CGA FROM Pessoal p WHERE p.PK_Pessoal IN (" & Lista(LPK) & ") ORDER BY p.Nome", SQL.Parameter("ano", Ano))
        End Function

        ''' <summary>Pessoal_Descendentes.xls: the children of the chosen staff.</summary>
        Public Function GetListaDescendentes(LPK As List(Of Integer)) As DataTable
            ' The inner join leaves out chosen staff who have no descendants. Children are ordered
            ' within each staff member by birth date, oldest first.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc AS Processo, p.Nome AS Funcionario, d.Nome_Descendente, d.Sexo_Descendente, d.Data_Nascimento, d.Abono_Familia, d.Filho_Deficiente " &
                "FROM PessoalDescendentes d JOIN Pessoal p ON p.PK_Pessoal = d.IDFuncionario WHERE p.PK_Pessoal IN (" & Lista(LPK) & ") ORDER BY p.Nome, d.Data_Nascimento")
        End Function

        ''' <summary>Pessoal_Descontos.xls: the deductions of the chosen staff.</summary>
        Public Function GetListaDescontos(LPK As List(Of Integer)) As DataTable
            ' As with descendants, the inner join drops chosen staff with no deductions. Rows of
            ' one person keep no particular order beyond the name.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc AS Processo, p.Nome AS Funcionario, d.Tipo_Desconto, d.AbreviaturaDesconto, d.DescricaoDesconto, d.NumBeneficiario, d.Valor_Percentagem " &
                "FROM PessoalDescontos d JOIN Pessoal p ON p.PK_Pessoal = d.IDFuncionario WHERE p.PK_Pessoal IN (" & Lista(LPK) & ") ORDER BY p.Nome")
        End Function

        ''' <summary>
        ''' Keeps each listed person's "export" tick (value other than 0 = ticked). With SoMarcados only
        ''' the ticked ones are marked and the others are left as they were.
        ''' </summary>
        Public Sub UpdateFuncionarioExportarMunicipio(Dict As Dictionary(Of Integer, Integer), SoMarcados As Boolean, Optional LogUtilizador As String = "")
            ' Each entry is written with its own UPDATE statement.
            For Each kv In Dict
                ' With SoMarcados, entries valued 0 are skipped, so this call can only set ticks,
                ' never clear them. For example, {5: 1, 9: 0} updates only key 5. Without
                ' SoMarcados, key 9 would be set to False.
                If SoMarcados AndAlso kv.Value = 0 Then Continue For
                ' @e is a Boolean, so any non-zero value, such as 2 or -1, is stored as ticked.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET ExportarParaMunicipio = @e WHERE PK_Pessoal = @pk",
                      SQL.Parameter("e", kv.Value <> 0), SQL.Parameter("pk", kv.Key))
            Next
        End Sub

        ''' <summary>
        ''' Sets the same flag on every listed key in one statement. An empty list reaches IN (0).
        ''' </summary>
        Public Sub UpdateFuncionarioAbonadoEscola(LPK As List(Of Integer), Abonado As Boolean, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET AbonadoPorEstaEscola = @a WHERE PK_Pessoal IN (" & Lista(LPK) & ")", SQL.Parameter("a", Abonado))
        End Sub

        ''' <summary>
        ''' Stores Numero exactly as passed, with no trimming and no duplicate test. Duplicates are
        ''' looked for separately by CheckNumeroMunicipioJaExiste.
        ''' </summary>
        Public Sub UpdateFuncionarioNumeroMunicipio(FKPessoal As Integer, Numero As String, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumeroFuncionarioMunicipio = @n WHERE PK_Pessoal = @pk", SQL.Parameter("n", Numero), SQL.Parameter("pk", FKPessoal))
        End Sub

        ''' <summary>The Medidata import: each (SS number, mechanographic number, municipality number) sets the number of the staff member found by SS or mechanographic number; returns one line per entry.</summary>
        Public Function UpdateFuncionarioNumeroMunicipio(Lista As List(Of Tuple(Of String, String, String)), LogUtilizador As String) As List(Of String)
            ' Holds one message per input tuple, in input order.
            Dim res As New List(Of String)
            For Each t In Lista
                ' The match uses the trimmed SS and mechanographic numbers, and an empty value
                ' turns its side of the OR off. A blank identifier therefore never matches staff
                ' whose field is also blank. One tuple can update several rows when the SS number
                ' finds one person and the mechanographic number another. Item3 is stored
                ' untrimmed.
                Dim n = SQL.X(SQL.BdItem.Pessoal,
                    "UPDATE Pessoal SET NumeroFuncionarioMunicipio = @num WHERE (@ss <> '' AND NumeroSS_DescontaCGA = @ss) OR (@mec <> '' AND Numero_Mecanografico = @mec)",
                    SQL.Parameter("num", t.Item3), SQL.Parameter("ss", Trim(t.Item1)), SQL.Parameter("mec", Trim(t.Item2)))
                ' n is SQL.X's result, and any value above 0 counts as found. The message repeats
                ' the input values as given, untrimmed.
                res.Add(If(n > 0, "Atualizado: SS " & t.Item1 & " / Nº " & t.Item2 & " -> " & t.Item3, "Não encontrado: SS " & t.Item1 & " / Nº " & t.Item2))
            Next
            Return res
        End Function

        ''' <summary>Item1 True when another staff member already has this number; Item2 is that person's name.</summary>
        Public Function CheckNumeroMunicipioJaExiste(FKPessoal As Integer, Numero As String) As Tuple(Of Boolean, String)
            ' Excludes the person's own row, so keeping one's current number is not reported as a
            ' duplicate. LIMIT 1 returns a single name when several people share the number. The
            ' number is trimmed before comparing.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE NumeroFuncionarioMunicipio = @n AND PK_Pessoal <> @pk LIMIT 1",
                           SQL.Parameter("n", Trim(Numero)), SQL.Parameter("pk", FKPessoal))
            Return If(dt.Rows.Count > 0, Tuple.Create(True, Txt(dt.Rows(0)(0))), Tuple.Create(False, ""))
        End Function

        ''' <summary>The absences of the staff between two dates, with the staff member's numbers; with Marcar they are recorded as sent to the municipality.</summary>
        Private Function FaltasDe(LPK As IEnumerable(Of Integer), Dataini As Date, DataFim As Date, Marcar As Boolean) As DataTable
            ' Dias is 0.5 for a half day. It is 0 when hours or tempos are recorded, because a
            ' partial day is carried in Horas/Tempos instead, and 1 otherwise. For example, Horas
            ' 2 gives Dias 0 and Horas 2. The LEFT JOIN keeps absences whose type row is missing;
            ' their CodigoFalta and Falta are then NULL and read as "" through Txt. Comparing
            ' DATE() with the date-only parameters keeps absences on DataFim that carry a time.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT ff.PK_FaltaFuncionario, p.Numproc AS Processo, p.NumeroFuncionarioMunicipio AS NumeroMunicipio, p.NumContribuinte AS NIF, p.Nome, " &
                "DATE(ff.Data_Falta) AS Data, f.Letra AS CodigoFalta, f.Descr AS Falta, COALESCE(ff.Tempo, 0) AS Tempos, COALESCE(ff.Horas, 0) AS Horas, " &
                "IF(COALESCE(ff.MeioDia, 0) = 1, 0.5, IF(COALESCE(ff.Horas, 0) > 0 OR COALESCE(ff.Tempo, 0) > 0, 0, 1)) AS Dias " &
                "FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                "WHERE ff.Id_Funcionario IN (" & Lista(LPK) & ") AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2 ORDER BY p.Nome, ff.Data_Falta",
                SQL.Parameter("d1", Dataini.Date), SQL.Parameter("d2", DataFim.Date))
            ' Stamps _DataEnvioMunicipio only on the rows just read, and only when there are any.
            ' The returned table holds the data as it was before the stamp. The marking happens
            ' here, before the caller writes any file.
            If Marcar AndAlso dt.Rows.Count > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FaltasFuncionario SET _DataEnvioMunicipio = NOW() WHERE PK_FaltaFuncionario IN (" &
                      Lista(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("PK_FaltaFuncionario")))) & ")")
            End If
            ' PK_FaltaFuncionario stays in the table. GetFaltasParaMunicipio removes it, and the
            ' CSV builders read columns by name and ignore it.
            Return dt
        End Function

        ''' <summary>&lt;escola&gt;_Faltas_Ate_&lt;d&gt;.xls: the absences of the chosen staff between two dates.</summary>
        Public Function GetFaltasParaMunicipio(LPK As List(Of Integer), Dataini As Date, DataFim As Date, Atualiza As Boolean) As DataTable
            ' Atualiza is passed as Marcar, so asking for the spreadsheet with Atualiza True also
            ' records the absences as sent.
            Dim dt = FaltasDe(LPK, Dataini, DataFim, Atualiza)
            ' Drops the internal key so it does not become a spreadsheet column. Processo,
            ' NumeroMunicipio, NIF, Nome, Data, CodigoFalta, Falta, Tempos, Horas and Dias remain.
            dt.Columns.Remove("PK_FaltaFuncionario")
            Return dt
        End Function

        ''' <summary>The Medidata absences CSV: header, then "nº município;NIF;data;código;descrição;dias;horas".</summary>
        Public Function GetFaltasParaMunicipio_Medidata(LFunc As List(Of DTOListaPessoal), DataInicio As Date, DataFim As Date, Atualiza As Boolean) As List(Of String)
            Dim linhas As New List(Of String) From {"NumeroMunicipio;NIF;Data;CodigoFalta;Falta;Dias;Horas"}
            ' Only the PK_Pessoal of each DTO is used. Atualiza decides whether the rows are
            ' marked as sent.
            For Each r As DataRow In FaltasDe(LFunc.Select(Function(f) f.PK_Pessoal), DataInicio, DataFim, Atualiza).Rows
                ' Dates are written as yyyy-MM-dd. The decimals use the invariant culture with
                ' "0.##", so 0.5 gives "0.5", 1 gives "1" and 2.25 gives "2.25", never a comma
                ' decimal from the machine's culture. Fields are not quoted.
                linhas.Add(String.Join(";", Txt(r("NumeroMunicipio")), Txt(r("NIF")), CDate(r("Data")).ToString("yyyy-MM-dd"), Txt(r("CodigoFalta")), Txt(r("Falta")),
                                       CDec(r("Dias")).ToString("0.##", Globalization.CultureInfo.InvariantCulture), CDec(r("Horas")).ToString("0.##", Globalization.CultureInfo.InvariantCulture)))
            Next
            Return linhas
        End Function

        ''' <summary>The Elo absences CSV: "nº município;nome;data;código;dias;horas", no header.</summary>
        Public Function GetFaltasParaMunicipio_ELO(LFunc As List(Of DTOListaPessoal), DataInicio As Date, DataFim As Date, Atualiza As Boolean) As List(Of String)
            ' Unlike the Medidata file, there is no header, Nome replaces NIF, the description is
            ' left out and dates are dd-MM-yyyy. Rows keep FaltasDe's order by name and date.
            Return FaltasDe(LFunc.Select(Function(f) f.PK_Pessoal), DataInicio, DataFim, Atualiza).Rows.Cast(Of DataRow).Select(Function(r) String.Join(";",
                Txt(r("NumeroMunicipio")), Txt(r("Nome")), CDate(r("Data")).ToString("dd-MM-yyyy"), Txt(r("CodigoFalta")),
                CDec(r("Dias")).ToString("0.##", Globalization.CultureInfo.InvariantCulture), CDec(r("Horas")).ToString("0.##", Globalization.CultureInfo.InvariantCulture))).ToList
        End Function

        ''' <summary>The staff list for Medidata: the staff (Item1, sheet Modelo_V1, the columns MenuFuncionariosMunicipios.CriaFicheiroExcelMedidata reads) and their children (Item2).</summary>
        Public Function GetListaPessoalExportacao_Medidata(Ano As Integer, LPK As List(Of Integer)) As Tuple(Of DataTable, DataTable)
            ' Builds a correlated subquery that reads column c from one PessoalDescontos row of
            ' the current person whose Descontos name is d. For example, Desconto("SS",
            ' "NumBeneficiario") fills NSS. Both arguments are placed into the SQL as text.
            Dim Desconto = Function(d As String, c As String) "(SELECT pd." & c & " FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto WHERE pd.IDFuncionario = p.PK_Pessoal AND d.Desconto = '" & d & "' LIMIT 1)"
            ' Habilitacao comes from the latest DataConclusao and Vinculo from the latest Ano.
            ' VencimentoBase is the TabelaIndices value for the person's index and docente flag,
            ' from the newest year not after @ano; with rows for 2022 and 2025 and Ano 2024, the
            ' 2022 value is used. The LEFT JOINs keep staff with no nationality, category or civil
            ' status. PK_Pessoal stays so the children in Item2 can be matched through FK_Pessoal,
            ' because they are ordered only by birth date, not grouped by person.
            Return Tuple.Create(SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.PK_Pessoal, p.Numproc AS Processo, p.NumContribuinte AS NIF, p.Nome, p.Morada, p.Freguesia AS CodigoFreguesiaResidencia, p.Telemovel AS Telem, p.Sexo, " &
                "(SELECT h.Habilitacao FROM PessoalHabilitacoes h WHERE h.IDFuncionario = p.PK_Pessoal ORDER BY h.DataConclusao DESC LIMIT 1) AS Habilitacao, p.Email, " &
                "p._NumUtenteSistemaSaude AS NumeroSS, p.NumeroSS_DescontaCGA AS NumeroSSDescontaCGA, p.NumeroIdentificacao, p.Data_Val AS ValidadeIdentificacao, n.Nacionalidade, p.DataNascimento, " &
                "(SELECT t.Vinculo FROM PessoalTempoServico t WHERE t.IDFuncionario = p.PK_Pessoal ORDER BY t.Ano DESC LIMIT 1) AS Vinculo, " &
                Desconto("CGA", "NumBeneficiario") & " AS NCGA, " & Desconto("CGA", "Data_Limite") & " AS DataValidadeCGA, " & Desconto("SS", "NumBeneficiario") & " AS NSS, " &
                Desconto("SS", "Data_Limite") & " AS DataValidadeSS, " & Desconto("ADSE", "NumBeneficiario") & " AS NADSE, " & Desconto("ADSE", "Data_Limite") & " AS DataValidadeADSE, " &
                "c.Categoria AS CategoriaProfissional, (SELECT i.Valor FROM TabelaIndices i WHERE i.Ano <= @ano AND i.Docente = (p.Docente = 'S') AND i.Indice = p.Indice ORDER BY i.Ano DESC LIMIT 1) AS VencimentoBase, " &
                "e.Descricao AS EstadoCivil, p.TitularesIRS AS NumeroTitularesIRS, IF(p.DeclaranteDeficiente = 1, 'S', 'N') AS DeclaranteDef, p.IBAN, p.HorasLectivasTotal AS Horario, " &
                "p.Data_EntradaFuncaoPublica AS DataEntradaFuncaoPublica, p.Indice AS Nivel, p.Escalao_Subsidio AS EscalaoAbonoFamilia FROM Pessoal p " &
                "LEFT JOIN Nacionalidades n ON n.PK_Nacionalidade = p.FK_Nacionalidade LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional " &
                "LEFT JOIN EstadosCivis e ON e.PK_EstadoCivil = p.Id_EstadoCivil WHERE p.PK_Pessoal IN (" & Lista(LPK) & ") ORDER BY p.Nome", SQL.Parameter("ano", Ano)),
                SQL.Q(SQL.BdItem.Pessoal, "SELECT d.IDFuncionario AS FK_Pessoal, d.Nome_Descendente AS NomeDescendente, d.Data_Nascimento AS DataNascimento, d.Abono_Familia AS AbonoFamilia, " &
                      "d.Filho_Deficiente AS Deficiente FROM PessoalDescendentes d WHERE d.IDFuncionario IN (" & Lista(LPK) & ") ORDER BY d.Data_Nascimento"))
        End Function

        ''' <summary>MapaFerias.csv: the holidays (ImpressoesService.LetrasFerias) of the chosen staff in the year, one line per day.</summary>
        Public Function GetMapaFeriasCsv(Ano As Integer, LPK As List(Of Integer)) As StringBuilder
            ' The header and each line end with CRLF.
            Dim sb As New StringBuilder("Processo;Nome;NumeroMunicipio;Data" & vbCrLf)
            ' The inner join on Faltas keeps only absences that have a type, unlike FaltasDe. Only
            ' the letters in ImpressoesService.LetrasFerias are kept, and only within calendar
            ' year Ano. Each absence record becomes one line.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc, p.Nome, p.NumeroFuncionarioMunicipio, ff.Data_Falta FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario " &
                "JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta WHERE f.Letra IN ('" & String.Join("','", ImpressoesService.LetrasFerias) & "') AND YEAR(ff.Data_Falta) = @ano AND p.PK_Pessoal IN (" & Lista(LPK) & ") ORDER BY p.Nome, ff.Data_Falta",
                SQL.Parameter("ano", Ano))
            For Each r As DataRow In dt.Rows
                ' Columns are read by position (Numproc, Nome, NumeroFuncionarioMunicipio,
                ' Data_Falta), the date is written dd-MM-yyyy, and values are not quoted.
                sb.Append(Txt(r(0)) & ";" & Txt(r(1)) & ";" & Txt(r(2)) & ";" & CDate(r(3)).ToString("dd-MM-yyyy") & vbCrLf)
            Next
            Return sb
        End Function
        ''' <summary>
        ''' The absences of the staff between two dates not yet received by the municipality's SIGA, with what the platform asks for;
        ''' Recebido_Com_Sucesso and Info_Rececao are filled by the send.
        ''' </summary>
        Public Function ExpFaltasParaMunicipio_SIGA(LPK As List(Of Integer), DataIni As Date, DataFim As Date) As DataTable
            ' Leaves out absences that already have a LogFaltasEnviadasSIGA row with Sucesso 1 and
            ' Apagada 0. Failed sends, and those flagged Apagada by
            ' SaveLogFaltasApagadasEnviadasSIGA, come back. Dia_Completo is 1 only with no hours,
            ' no tempos and no half day. A half day reports 3.5 hours whatever Horas holds, e.g.
            ' MeioDia 1 with Horas 2 gives 3.5. Data is for display, while DataFaltaComoString and
            ' FKFaltaFuncionario are read back when logging. DataCriacaoFaltaComoString falls back
            ' to the absence date when DataDeferido is NULL.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc AS Processo, p.Nome, p.NumContribuinte AS NIF, ff.Id_Falta AS ID_Falta, f.Letra AS Codigo_Falta, f.Descr AS Descricao_Falta, " &
                "DATE_FORMAT(ff.Data_Falta, '%d-%m-%Y') AS Data, DATE_FORMAT(ff.Data_Falta, '%Y-%m-%d') AS DataFaltaComoString, " &
                "IF(COALESCE(ff.Horas, 0) > 0 OR COALESCE(ff.Tempo, 0) > 0 OR COALESCE(ff.MeioDia, 0) = 1, 0, 1) AS Dia_Completo, CAST(IF(COALESCE(ff.MeioDia, 0) = 1, 3.5, COALESCE(ff.Horas, 0)) AS DOUBLE) AS Horas, " &
                "p.NumeroFuncionarioMunicipio AS Numero_Municipio, IF(p.Docente = 'S', 'Docente', 'Não Docente') AS CategoriaProfissional, ff.PK_FaltaFuncionario AS FKFaltaFuncionario, " &
                "EXISTS (SELECT 1 FROM AnexoFalta a WHERE a.Fk_FaltaFuncionario = ff.PK_FaltaFuncionario) AS FaltaComAnexosJustificacao, " &
                "DATE_FORMAT(COALESCE(ff.DataDeferido, ff.Data_Falta), '%Y-%m-%d') AS DataCriacaoFaltaComoString " &
                "FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                "WHERE ff.Id_Funcionario IN (" & Lista(LPK) & ") AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2 " &
                "AND NOT EXISTS (SELECT 1 FROM LogFaltasEnviadasSIGA e WHERE e.FKFaltaFuncionario = ff.PK_FaltaFuncionario AND e.Sucesso = 1 AND e.Apagada = 0) ORDER BY p.Nome, ff.Data_Falta",
                SQL.Parameter("d1", DataIni.Date), SQL.Parameter("d2", DataFim.Date))
            ' Both columns start as DBNull for the sender to fill per row.
            ' SaveLogMunicipioExpFaltas treats a DBNull Recebido_Com_Sucesso as not received.
            dt.Columns.Add("Recebido_Com_Sucesso", GetType(Boolean))
            dt.Columns.Add("Info_Rececao", GetType(String))
            Return dt
        End Function

        ''' <summary>Logs a send to SIGA (the spreadsheet of the absences, the result) and which absence was received; the log's id.</summary>
        Public Function SaveLogMunicipioExpFaltas(Ano As Integer, Ficheiro As Byte(), NomeFicheiro As String, Sucesso As Boolean, Erros As String, LogUtilizador As String, Faltas As DataTable, BaseUrl As String) As Integer
            ' A Nothing Erros is stored as "".
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogMunicipioExpFaltas (Ano, DataEnvio, Ficheiro, NomeFicheiro, Sucesso, Erros, UtilizadorLog, BaseUrl) VALUES (@a, NOW(), @f, @n, @s, @e, @u, @b)",
                  SQL.Parameter("a", Ano), SQL.Parameter("f", Ficheiro), SQL.Parameter("n", NomeFicheiro), SQL.Parameter("s", Sucesso), SQL.Parameter("e", If(Erros, "")),
                  SQL.Parameter("u", LogUtilizador), SQL.Parameter("b", BaseUrl))
            ' Takes the table's highest PK_LogMunicipioExpFaltas as the id of the log row inserted
            ' above, and links every absence row to it.
            Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_LogMunicipioExpFaltas) FROM LogMunicipioExpFaltas").Rows(0)(0))
            ' Faltas must carry the columns of ExpFaltasParaMunicipio_SIGA. DataFaltaComoString is
            ' parsed with exactly yyyy-MM-dd, so any other text throws a FormatException partway
            ' through the loop. Rows logged with Sucesso True are excluded from the next
            ' ExpFaltasParaMunicipio_SIGA call.
            For Each r As DataRow In Faltas.Rows
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogFaltasEnviadasSIGA (FK_LogMunicipioExpFaltas, FKFaltaFuncionario, DataFalta, Sucesso, Info, ComAnexo, Apagada) VALUES (@l, @ff, @d, @s, @i, @an, 0)",
                      SQL.Parameter("l", id), SQL.Parameter("ff", r("FKFaltaFuncionario")), SQL.Parameter("d", Date.ParseExact(r("DataFaltaComoString").ToString, "yyyy-MM-dd", Nothing)),
                      SQL.Parameter("s", Not IsDBNull(r("Recebido_Com_Sucesso")) AndAlso CBool(r("Recebido_Com_Sucesso"))), SQL.Parameter("i", Txt(r("Info_Rececao"))),
                      SQL.Parameter("an", CBool(r("FaltaComAnexosJustificacao"))))
            Next
            ' The id is what SaveLogFaltasApagadasEnviadasSIGA and SaveLogAnexosPosterioresSIGA
            ' expect as IDLog.
            Return id
        End Function

        ''' <summary>The absences SIGA was asked to delete: no longer counted as received (sent again when they are still here).</summary>
        Public Sub SaveLogFaltasApagadasEnviadasSIGA(IDLog As Integer, LFKFaltaFuncionario As List(Of Integer))
            ' Only rows not yet deleted are flagged, so an earlier FK_LogApagada is kept. After
            ' this, ExpFaltasParaMunicipio_SIGA no longer excludes these absences.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE LogFaltasEnviadasSIGA SET Apagada = 1, FK_LogApagada = @l WHERE Apagada = 0 AND FKFaltaFuncionario IN (" & Lista(LFKFaltaFuncionario) & ")", SQL.Parameter("l", IDLog))
        End Sub

        ''' <summary>The absences whose later justification went to SIGA.</summary>
        Public Sub SaveLogAnexosPosterioresSIGA(IDLog As Integer, LFKFaltaFuncionario As List(Of Integer))
            ' Inserts one row per key with no duplicate check, so a key listed twice is logged
            ' twice.
            For Each id In LFKFaltaFuncionario
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogAnexosPosterioresSIGA (FK_LogMunicipioExpFaltas, FKFaltaFuncionario) VALUES (@l, @ff)", SQL.Parameter("l", IDLog), SQL.Parameter("ff", id))
            Next
        End Sub

        ''' <summary>The sends to SIGA of the year, newest first.</summary>
        Public Function GetLOGMunicipioExpFaltas(Ano As Integer) As List(Of DTOExpPessoalMISILOG)
            ' Erros fills both _ResultadoExportacaoIGEFE and Relatorio_Envio. Enviou_Ficheiro is
            ' always True, and a NULL Ficheiro gives Nothing.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM LogMunicipioExpFaltas WHERE Ano = @a ORDER BY PK_LogMunicipioExpFaltas DESC", SQL.Parameter("a", Ano)).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOExpPessoalMISILOG With {.PK_ExpPessoalMISILOG = CInt(r("PK_LogMunicipioExpFaltas")), .Data_Envio = CDate(r("DataEnvio")).ToString("dd-MM-yyyy HH:mm"),
                    .Enviou_Ficheiro = True, .Envio_Sucesso = CBool(r("Sucesso")), ._ResultadoExportacaoIGEFE = Txt(r("Erros")), .Relatorio_Envio = Txt(r("Erros")),
                    .Ficheiro_ZIP = If(IsDBNull(r("Ficheiro")), Nothing, CType(r("Ficheiro"), Byte())), .Nome_FicheiroZIP = Txt(r("NomeFicheiro")), .Utilizador_Programa = Txt(r("UtilizadorLog"))}).ToList
        End Function

        ''' <summary>The files generated for the municipality in a month (Mes 0: the whole year), newest first.</summary>
        Public Function GetLOGFicheirosGerados(Ano As Integer, Mes As Integer) As List(Of DTOExpPessoalMISILOG)
            ' Filters on the year of DataEnvio, not the Ano column used by
            ' GetLOGMunicipioExpFaltas. @m = 0 disables the month test, so Ano 2024 with Mes 3
            ' lists the March sends and Mes 0 lists the whole year. An empty Erros is shown as
            ' "Enviado com sucesso".
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM LogMunicipioExpFaltas WHERE YEAR(DataEnvio) = @a AND (@m = 0 OR MONTH(DataEnvio) = @m) ORDER BY PK_LogMunicipioExpFaltas DESC",
                         SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOExpPessoalMISILOG With {.PK_ExpPessoalMISILOG = CInt(r("PK_LogMunicipioExpFaltas")), .Data_Envio = CDate(r("DataEnvio")).ToString("dd-MM-yyyy HH:mm"),
                    .Enviou_Ficheiro = True, .Envio_Sucesso = CBool(r("Sucesso")), .Relatorio_Envio = If(Txt(r("Erros")) = "", "Enviado com sucesso", Txt(r("Erros"))),
                    .Ficheiro_ZIP = If(IsDBNull(r("Ficheiro")), Nothing, CType(r("Ficheiro"), Byte())), .Nome_FicheiroZIP = Txt(r("NomeFicheiro")), .Utilizador_Programa = Txt(r("UtilizadorLog"))}).ToList
        End Function

        ''' <summary>The staff for the municipality's portal: active ones, or those who left.</summary>
        Public Function GetListaPessoal_PortalMunicipio(Ativos As Boolean) As List(Of DTOListaPessoal)
            ' FuncionarioAtivo evaluates to 1 or 0 and is compared with @ativo, so False lists
            ' those whose cessation date is already past. Here Campo_Extra holds the municipality
            ' number and Docente the raw docente flag, unlike in GetListaPessoalExportar.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, p.Numproc, p.Nome, p.Docente, p.NumContribuinte, p.NumeroFuncionarioMunicipio FROM Pessoal p WHERE " & FuncionarioAtivo & " = @ativo ORDER BY p.Nome",
                         SQL.Parameter("ativo", Ativos)).Rows.Cast(Of DataRow).Select(Function(r) New DTOListaPessoal With {.PK_Pessoal = CInt(r(0)), .NumProcesso = CInt(If(IsDBNull(r(1)), 0, r(1))),
                            .Nome = Txt(r(2)), .Docente = Txt(r(3)), .NIF_Funcionario = Txt(r(4)), .Campo_Extra = Txt(r(5)), ._FuncionarioAtivo = Ativos}).ToList
        End Function

        ''' <summary>
        ''' The accesses of each staff member between two dates, asked of the school's access control (UserHelper.PortalUnicardSIGE):
        ''' GET api/assiduidade?nif=&amp;inicio=&amp;fim= answers [{data, pontoAcesso, sentido}].
        ''' </summary>
        Public Function GetControloAcessosSIGE_PortalMunicipio(DataInicio As Date, DataFim As Date, progress As Object, ListaPessoal As List(Of DTOListaPessoal)) As Dictionary(Of DTOListaPessoal, List(Of API.SIGEWeb.Models.ApiSigeAssiduidade))
            ' Holds only staff members with at least one access, keyed by the DTO instances of
            ' ListaPessoal.
            Dim res As New Dictionary(Of DTOListaPessoal, List(Of API.SIGEWeb.Models.ApiSigeAssiduidade))
            ' progress is an Object, so these calls are resolved at run time. The range is 0 to
            ' the number of staff.
            If progress IsNot Nothing Then progress.SetMinMax(0, ListaPessoal.Count)
            ' One client with UTF-8 decoding serves every request and is disposed after the loop.
            Using c As New Net.WebClient With {.Encoding = Encoding.UTF8}
                For i = 0 To ListaPessoal.Count - 1
                    Dim f = ListaPessoal(i)
                    ' Reports i + 1 and the name before the request, so the progress shows the
                    ' person being fetched.
                    If progress IsNot Nothing Then progress.ReportProgress(i + 1, f.Nome, "")
                    ' The trailing slash of the base address is trimmed to avoid a double slash.
                    ' The NIF is escaped, and both dates are sent as yyyy-MM-dd.
                    Dim url = Global.Pessoal.UserHelper.PortalUnicardSIGE.TrimEnd("/"c) & "/api/assiduidade?nif=" & Uri.EscapeDataString(f.NIF_Funcionario) & "&inicio=" & DataInicio.ToString("yyyy-MM-dd") & "&fim=" & DataFim.ToString("yyyy-MM-dd")
                    ' A failed request or a non-array response throws here, is not caught, and
                    ' ends the whole loop without a result.
                    Dim acessos = Newtonsoft.Json.Linq.JArray.Parse(c.DownloadString(url)).Select(Function(a) New API.SIGEWeb.Models.ApiSigeAssiduidade With {
                        .Data = a("data").ToObject(Of Date)(), .PontoAcesso = CStr(a("pontoAcesso")), .Sentido = CStr(a("sentido"))}).ToList
                    ' Staff with no accesses get no entry, so callers must read a missing key as
                    ' no accesses.
                    If acessos.Count > 0 Then res(f) = acessos
                Next
            End Using
            Return res
        End Function

    End Class
End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' PE074, the Mod. RF3 funds request of a month and funding source: a line per economic classification of the
        ''' allowances paid (classification, designation, internal code), its amounts under activities 190, 191, 192, 197,
        ''' 198, 199, 957 and 519 (C1-C8) and their total.
        ''' </summary>
        Public Function PrintMapa074(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, NIFEscola As String) As DataTable
            Dim Coluna = Function(Activ As Integer, Nome As String) "SUM(IF(v.Actividade = " & Activ & ", a.Valor, 0)) AS " & Nome
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(r.ClassificacaoEconomica, '') AS ClassificacaoEconomica, IFNULL(r.Designacao, '') AS Designacao, IFNULL(r.CodigoInterno, '') AS CodigoInterno, " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_190(Ano), "C1") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_191(Ano, NIFEscola), "C2") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_192(Ano, NIFEscola), "C3") & ", " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_197(Ano), "C4") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_198(Ano), "C5") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_199(Ano), "C6") & ", " &
                         Coluna(GLOBAL_.ActivService.GetAtiv_957(), "C7") & ", " & Coluna(GLOBAL_.ActivService.GetAtiv_519(Ano), "C8") & ", SUM(a.Valor) AS Total " &
                         "FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento LEFT JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff " &
                         "GROUP BY r.ClassificacaoEconomica, r.Designacao, r.CodigoInterno ORDER BY r.ClassificacaoEconomica, r.Designacao",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF))
        End Function

        ''' <summary>
        ''' PE033/PE034, the month's bank relation: a table per bank (staff member, bank, IBAN, net pay and the part of it from
        ''' FF 111, 123 and 242), then the summary: per bank, the staff paid and the amount. FF 0 takes every funding source.
        ''' </summary>
        Public Function ImprimirMapa033(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As List(Of DataTable)
            Return RelacaoBancos(IDEscola, Ano, Mes, "IFNULL(p.IBAN, '')", If(FF = 0, "", " AND v.FonteFinanciamento = " & FF), 1, Ano)
        End Function

        ''' <summary>PE033 of a multi-currency school: "EURO" the staff paid in euros, else those with an account in the other currency, at the month's exchange rate (whole units).</summary>
        Public Function ImprimirMapa033MultiMoeda(IDEscola As Integer, Ano As Integer, Mes As Integer, Moeda As String) As List(Of DataTable)
            If Moeda = "EURO" Then Return RelacaoBancos(IDEscola, Ano, Mes, "IFNULL(p.IBAN, '')", " AND IFNULL(p._IBANMultiMoeda, '') = ''", 1, Ano)
            Return RelacaoBancos(IDEscola, Ano, Mes, "p._IBANMultiMoeda", " AND IFNULL(p._IBANMultiMoeda, '') <> ''", New VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes), Ano)
        End Function

        Private Shared Function RelacaoBancos(IDEscola As Integer, Ano As Integer, Mes As Integer, Conta As String, Filtro As String, Taxa As Double, AnoFF As Integer) As List(Of DataTable)
            Dim Parte = Function(Fonte As String) "ROUND(SUM(IF(v.FonteFinanciamento = " & Fonte & ", v.TotalReceber, 0)) * @t, 2)"
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Nome AS NomeFuncionario, IFNULL(b.NomeBanco, '') AS NomeBanco, " & Conta & " AS IBAN, ROUND(SUM(v.TotalReceber) * @t, 2) AS Importancia, " &
                           Parte(GLOBAL_.FFService.GetFF_111(AnoFF, "")) & " AS FF111, " & Parte(GLOBAL_.FFService.GetFF_123(AnoFF, Mes, "")) & " AS FF123, " & Parte(GLOBAL_.FFService.GetFF_243(AnoFF, "")) & " AS FF242 " &
                           "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN Bancos b ON b.CodigoBanco = SUBSTRING(REPLACE(" & Conta & ", ' ', ''), 5, 4) " &
                           "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m" & Filtro & " GROUP BY p.PK_Pessoal, p.Nome, b.NomeBanco, " & Conta & " ORDER BY NomeBanco, p.Nome",
                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("t", Taxa))
            If Taxa <> 1 Then dt.Rows.Cast(Of DataRow).ToList.ForEach(Sub(r) r("Importancia") = Math.Round(CDbl(r("Importancia"))))
            Dim Lista = dt.AsEnumerable.GroupBy(Function(r) CStr(r("NomeBanco"))).Select(Function(g) g.CopyToDataTable).ToList
            Dim Resumo As New DataTable
            Resumo.Columns.Add("NomeBanco", GetType(String)) : Resumo.Columns.Add("NumFuncionarios", GetType(Integer)) : Resumo.Columns.Add("Importancia", GetType(Double))
            For Each t In Lista
                Resumo.Rows.Add(t.Rows(0)("NomeBanco"), t.Rows.Count, t.AsEnumerable.Sum(Function(r) CDbl(r("Importancia"))))
            Next
            Lista.Add(Resumo)
            Return Lista
        End Function

        ''' <summary>PE075, the SS data sent: a table per rate of the month's SS file (funding source FF, 0 for all): NISS, name, nature, days, the signed pay, and the rate (label and number).</summary>
        Public Function PrintMapa075(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Ficheiro As DALDTOs.DTOFicheiroSS) As List(Of DataTable)
            Dim Tabelas As New Dictionary(Of String, DataTable)
            For Each L In Ficheiro.FicheiroSS_Valores.Where(Function(x) FF = 0 OrElse x.Fonte_Financiamento.Split("/"c).Contains(CStr(FF))).OrderBy(Function(x) x.Nome_Beneficiario)
                Dim Taxa = GLOBAL_.UtilService.Arredonda(L.Taxa_Funcionario + L.Taxa_Entidade, 2)
                Dim Chave = Taxa.ToString(Globalization.CultureInfo.InvariantCulture)
                If Not Tabelas.ContainsKey(Chave) Then
                    Dim t As New DataTable("PE075")
                    For Each c In {"NISS", "Nome", "Natureza", "Dias", "Valor", "Taxa", "TaxaNumero"}
                        t.Columns.Add(c, If(c = "Valor" OrElse c = "TaxaNumero", GetType(Double), GetType(String)))
                    Next
                    Tabelas(Chave) = t
                End If
                Tabelas(Chave).Rows.Add(L.Numero_SS, L.Nome_Beneficiario, L.Sigla_NaturezaRemun, CStr(L.Numero_Dias), If(L.Sinal_Remuneracao = "-", -1, 1) * L.Remuneracao_Final,
                                        New SegurancaSocialService().GetValorTaxaDoubleGridTaxasSS(Chave).Item2, Taxa)
            Next
            Return Tabelas.OrderBy(Function(k) CDbl(k.Value.Rows(0)("TaxaNumero"))).Select(Function(k) k.Value).ToList
        End Function

        ''' <summary>PE089, the allowances control map of the sheets numbered in the list (up to seven, "" for none): a row per rubric with its value in each sheet (Folha1..7) and the total; with ComNomeRubrica the rubric's name beside its code.</summary>
        Public Function PrintMapa089(ListaFolhas As List(Of String), Folha As DALDTOs.DTOFolhaVencimentos, ComNomeRubrica As Boolean) As DataTable
            Dim dt = TabelaControlo("Rubrica", ListaFolhas.Count)
            For i = 0 To ListaFolhas.Count - 1
                For Each F In Folha.FolhaVenc_Descricao.Where(Function(x) ListaFolhas(i) <> "" AndAlso CStr(x.Numero_Folha) = ListaFolhas(i))
                    For Each R In F.FolhaVencDescr_Rubricas
                        Dim Nome = R.Sigla_Rubrica
                        If ComNomeRubrica Then Nome &= " " & If(R.Descricao_Rubrica <> "", R.Descricao_Rubrica, CStr(SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(MAX(Designacao), '') FROM TabelaRubrica WHERE Pk_TabelaRubrica = @r", SQL.Parameter("r", R.FK_Rubrica)).Rows(0)(0)))
                        SomaControlo(dt, Nome, i, R.Activ190_Valor + R.Activ191_Valor + R.Activ192_Valor + R.Activ197_Valor + R.Activ198_Valor + R.Activ199_Valor + R.Activ957_Valor + R.Activ519_Valor)
                    Next
                Next
            Next
            Return dt
        End Function

        ''' <summary>PE090, the deductions control map of the sheets numbered in the list: a row per deduction with the deductions of each sheet's salaries (those of its contract type; all for a single sheet) and the total.</summary>
        Public Function PrintMapa090(IDEscola As Integer, ListaFolhas As List(Of String), Folha As DALDTOs.DTOFolhaVencimentos, TratarDiasHorarioIncompleto As Boolean, NIFEscola As String) As DataTable
            Dim dt = TabelaControlo("Desconto", ListaFolhas.Count)
            For i = 0 To ListaFolhas.Count - 1
                For Each F In Folha.FolhaVenc_Descricao.Where(Function(x) ListaFolhas(i) <> "" AndAlso CStr(x.Numero_Folha) = ListaFolhas(i))
                    For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT CONCAT(IFNULL(d.Desconto, ''), ' - ', IFNULL(d.Descricao, '')), SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                            "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND (@u OR COALESCE(v.FK_Vinculo, 0) = @v) " &
                            "GROUP BY d.PK_Desconto, d.Desconto, d.Descricao ORDER BY d.Desconto", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Folha.Ano_Folha), SQL.Parameter("m", Folha.Mes_Folha),
                            SQL.Parameter("ff", Folha.Fonte_Financiamento), SQL.Parameter("u", Folha.Folha_Unica), SQL.Parameter("v", F.FK_Vinculo)).Rows
                        SomaControlo(dt, CStr(r(0)), i, VencimentosService.Numero(r(1)))
                    Next
                Next
            Next
            Return dt
        End Function

        Private Shared Function TabelaControlo(Nome As String, Folhas As Integer) As DataTable
            Dim dt As New DataTable("Controlo")
            dt.Columns.Add(Nome, GetType(String))
            For i = 1 To Folhas
                dt.Columns.Add("Folha" & i, GetType(Double)).DefaultValue = 0.0
            Next
            dt.Columns.Add("Total", GetType(Double)).DefaultValue = 0.0
            Return dt
        End Function

        Private Shared Sub SomaControlo(dt As DataTable, Nome As String, i As Integer, Valor As Double)
            Dim Linha = If(dt.AsEnumerable.FirstOrDefault(Function(r) CStr(r(0)) = Nome), dt.Rows.Add(Nome))
            Linha(i + 1) = GLOBAL_.UtilService.Arredonda(CDbl(Linha(i + 1)) + Valor, 2)
            Linha("Total") = GLOBAL_.UtilService.Arredonda(CDbl(Linha("Total")) + Valor, 2)
        End Sub

        ''' <summary>The salaries of a payroll sheet: the month and funding source, of the contract types in the list (none: all) and of the teaching group's staff (Grupo "": all).</summary>
        Private Shared Function FiltroFolha(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Vinculos As List(Of Integer), Grupo As String) As Tuple(Of String, MySqlConnector.MySqlParameter())
            Return Tuple.Create("v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff" &
                                If(Vinculos Is Nothing OrElse Vinculos.Count = 0, "", " AND COALESCE(v.FK_Vinculo, 0) IN (" & String.Join(",", Vinculos.Select(Function(x) CInt(x))) & ")") &
                                If(String.IsNullOrEmpty(Grupo), "", " AND p.FK_CodigoGrupo IN (SELECT PK_CodigoGrupo FROM CodigosGrupo WHERE CodGrupo = @g)"),
                                {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("g", If(Grupo, ""))})
        End Function

        ''' <summary>
        ''' PE025 cover (PE027_FV_Rosto): the sheet's allowances by rubric (from the sheet's rubrics when one is given, else from the
        ''' salaries) beside the salaries' deductions by deduction (TipoAbono/ValorAbono, TipoDesconto/ValorDesconto).
        ''' </summary>
        Public Function ImprimirMapa027(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Vinculos As List(Of Integer), Folha As DALDTOs.DTOFolhaVencimentosDescricao, Grupo As String) As DataTable
            Dim f = FiltroFolha(IDEscola, Ano, Mes, FF, Vinculos, Grupo)
            Dim Abonos As List(Of Tuple(Of String, Double))
            If Folha IsNot Nothing Then
                Abonos = Folha.FolhaVencDescr_Rubricas.Select(Function(r) Tuple.Create(Trim(r.Sigla_Rubrica & " " & r.Descricao_Rubrica), r.Activ190_Valor + r.Activ191_Valor + r.Activ192_Valor + r.Activ197_Valor + r.Activ198_Valor + r.Activ199_Valor + r.Activ957_Valor + r.Activ519_Valor)).ToList
            Else
                Abonos = SomaPor(SQL.Q(SQL.BdItem.Pessoal, "SELECT CONCAT(IFNULL(tr.ClassificacaoEconomica, ''), ' ', IFNULL(tr.Designacao, '')), SUM(va.Valor) FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                                 "JOIN VencimentosAbonos va ON va.FK_Vencimento = v.PK_Vencimento LEFT JOIN TabelaRubrica tr ON tr.Pk_TabelaRubrica = va.FK_Abono WHERE " & f.Item1 & " GROUP BY 1 ORDER BY 1", f.Item2))
            End If
            Dim Descontos = SomaPor(SQL.Q(SQL.BdItem.Pessoal, "SELECT CONCAT(IFNULL(d.Desconto, ''), ' - ', IFNULL(d.Descricao, '')), SUM(vd.Valor) FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                                    "JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE " & f.Item1 & " GROUP BY 1 ORDER BY 1", f.Item2))
            Dim dt As New DataTable("PE027")
            dt.Columns.Add("TipoAbono", GetType(String)) : dt.Columns.Add("ValorAbono", GetType(Double)) : dt.Columns.Add("TipoDesconto", GetType(String)) : dt.Columns.Add("ValorDesconto", GetType(Double))
            For i = 0 To Math.Max(Abonos.Count, Descontos.Count) - 1
                dt.Rows.Add(If(i < Abonos.Count, Abonos(i).Item1, ""), If(i < Abonos.Count, GLOBAL_.UtilService.Arredonda(Abonos(i).Item2, 2), 0),
                            If(i < Descontos.Count, Descontos(i).Item1, ""), If(i < Descontos.Count, GLOBAL_.UtilService.Arredonda(Descontos(i).Item2, 2), 0))
            Next
            Return dt
        End Function

        Private Shared Function SomaPor(dt As DataTable) As List(Of Tuple(Of String, Double))
            Return dt.AsEnumerable.Select(Function(r) Tuple.Create(CStr(r(0)), VencimentosService.Numero(r(1)))).ToList
        End Function

        ''' <summary>
        ''' PE025 summary (PE026_FV_IntercalarSintese): a row per staff member of the sheet (Numero, Nome, Tipo D or ND, Abonos,
        ''' Descontos, Liquido). OutrasPensoes: the staff paid the rubrics of the saved sheet PKFolha, with those rubrics' values.
        ''' </summary>
        Public Function ImprimirMapa026(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Vinculos As List(Of Integer), Grupo As String, OutrasPensoes As Boolean, PKFolha As Integer) As DataTable
            Dim f = FiltroFolha(IDEscola, Ano, Mes, FF, If(OutrasPensoes, Nothing, Vinculos), Grupo)
            Dim Abonos = If(OutrasPensoes, "(SELECT IFNULL(SUM(va.Valor), 0) FROM VencimentosAbonos va WHERE va.FK_Vencimento = v.PK_Vencimento AND va.FK_Abono IN (SELECT FK_Rubrica FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos = @pf))", "IFNULL(v.TotalAbonos, 0)")
            Dim Descontos = If(OutrasPensoes, "0", "IFNULL(v.TotalDescontos, 0)")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT CAST(p.Numproc AS CHAR) AS Numero, p.Nome, IF(p.Docente = 'S', 'D', 'ND') AS Tipo, SUM(" & Abonos & ") AS Abonos, SUM(" & Descontos & ") AS Descontos, SUM(" & Abonos & " - " & Descontos & ") AS Liquido " &
                         "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE " & f.Item1 & " GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, p.Docente HAVING Abonos <> 0 OR Descontos <> 0 ORDER BY p.Nome",
                         f.Item2.Concat({SQL.Parameter("pf", PKFolha)}).ToArray)
        End Function

        ''' <summary>PE025 allowances (PE025_FV_IntercalarAbonos): the sheet's staff with their value of each rubric, in entries of up to ten rubrics (EntidadeDesconto1..10), each keyed by its rubrics' names.</summary>
        Public Function ImprimirMapa025_B(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Vinculos As List(Of Integer), Grupo As String) As Dictionary(Of Dictionary(Of Integer, String), DataTable)
            Dim Linhas = LinhasPorPessoa(FiltroFolha(IDEscola, Ano, Mes, FF, Vinculos, Grupo), "VencimentosAbonos x ON x.FK_Vencimento = v.PK_Vencimento LEFT JOIN TabelaRubrica tr ON tr.Pk_TabelaRubrica = x.FK_Abono",
                                         "x.FK_Abono", "CONCAT(IFNULL(tr.ClassificacaoEconomica, ''), ' ', IFNULL(tr.Designacao, ''))")
            Dim Resultado As New Dictionary(Of Dictionary(Of Integer, String), DataTable)
            Dim Colunas = Linhas.AsEnumerable.Select(Function(r) Tuple.Create(CInt(r(3)), CStr(r(4)))).Distinct.OrderBy(Function(x) x.Item2).ToList
            For i = 0 To Colunas.Count - 1 Step 10
                Dim Parte = Colunas.Skip(i).Take(10).ToDictionary(Function(x) x.Item1, Function(x) x.Item2)
                Resultado.Add(Parte, TabelaEntidades(Linhas, Parte, "EntidadeDesconto", 10))
            Next
            Return Resultado
        End Function

        ''' <summary>PE025 deductions (PE025_FV_IntercalarDescontos): the sheet's staff with their value of each deduction (EntidadeDescontos1..20), one entry keyed by the deductions' names.</summary>
        Public Function ImprimirMapa025(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Vinculos As List(Of Integer), Grupo As String) As Dictionary(Of Dictionary(Of Integer, String), DataTable)
            Dim Linhas = LinhasPorPessoa(FiltroFolha(IDEscola, Ano, Mes, FF, Vinculos, Grupo), "VencimentosDescontos x ON x.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto", "x.FK_Desconto", "IFNULL(d.Desconto, '')")
            Dim Colunas = Linhas.AsEnumerable.Select(Function(r) Tuple.Create(CInt(r(3)), CStr(r(4)))).Distinct.OrderBy(Function(x) x.Item2).Take(20).ToDictionary(Function(x) x.Item1, Function(x) x.Item2)
            Return New Dictionary(Of Dictionary(Of Integer, String), DataTable) From {{Colunas, TabelaEntidades(Linhas, Colunas, "EntidadeDescontos", 20)}}
        End Function

        ''' <summary>The sheet's salary lines of the table joined as x, added up per staff member and key: staff key, process, name, key, its name, value.</summary>
        Private Shared Function LinhasPorPessoa(f As Tuple(Of String, MySqlConnector.MySqlParameter()), Juncao As String, Chave As String, Nome As String) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, CAST(p.Numproc AS CHAR), p.Nome, " & Chave & ", " & Nome & ", SUM(x.Valor) FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN " & Juncao &
                         " WHERE " & f.Item1 & " GROUP BY 1, 2, 3, 4, 5 ORDER BY p.Nome", f.Item2)
        End Function

        ''' <summary>A row per staff member (Numero, Nome) with the value of each column's key in its place (Prefixo1..N, 0 where none).</summary>
        Private Shared Function TabelaEntidades(Linhas As DataTable, Colunas As Dictionary(Of Integer, String), Prefixo As String, N As Integer) As DataTable
            Dim dt As New DataTable("PE025")
            dt.Columns.Add("Numero", GetType(String)) : dt.Columns.Add("Nome", GetType(String))
            For i = 1 To N
                dt.Columns.Add(Prefixo & i, GetType(Double)).DefaultValue = 0.0
            Next
            Dim Chaves = Colunas.Keys.ToList
            For Each Pessoa In Linhas.AsEnumerable.Where(Function(r) Chaves.Contains(CInt(r(3)))).GroupBy(Function(r) CInt(r(0)))
                Dim Linha = dt.Rows.Add(VencimentosService.Texto(Pessoa.First()(1)), VencimentosService.Texto(Pessoa.First()(2)))
                For Each r In Pessoa
                    Linha(Prefixo & (Chaves.IndexOf(CInt(r(3))) + 1)) = VencimentosService.Numero(r(5))
                Next
            Next
            Return dt
        End Function

        ''' <summary>PE031c, the yearly IRS statement from the annual IRS file's lines: a table per person (keyed Nome#NIF#Morada) with a row per line: income type, income, withholding, contributions, unions and earlier years' income.</summary>
        Public Function ImprimirMapa031c(Linhas As List(Of DALDTOs.DTOLinhaFicheiroIRS)) As Dictionary(Of String, DataTable)
            Dim Dic As New Dictionary(Of String, DataTable)
            For Each Pessoa In Linhas.GroupBy(Function(l) l.FK_Pessoal)
                Dim dt As New DataTable("PE031")
                For Each c In {"TipoRendimento", "Rendimentos", "Retencao", "Contribuicoes", "Sindicatos", "AnosAnteriores"}
                    dt.Columns.Add(c, If(c = "TipoRendimento", GetType(String), GetType(Double)))
                Next
                For Each l In Pessoa
                    dt.Rows.Add(l.Tipo_Rendimento, l.Rendimentos_Ano, l.Retencao_Ano, l.Contribuicao_Final + l.Contribuicao_ADSE + l._ContribuicoesFacultativas, l.Quotizacao_Sindicatos, l.AnosAnteriores_Valor)
                Next
                Dim Morada = SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(MAX(Morada), '') FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", Pessoa.Key)).Rows(0)(0)
                Dim p = Pessoa.First()
                Dic(p.Nome_Funcionario.Replace("#", " ") & "#" & p.NIF_Funcionario & "#" & CStr(Morada).Replace("#", " ")) = dt
            Next
            Return Dic
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class DGAEPService

        ''' <summary>SIOE map 4: the staff in service by age bracket at the end of the period.</summary>
        Public Function GetMapaQuadro_4(idEscola As Integer, ano As Integer, mes As Integer, dataFim As Date, dataCessacaoReferencia As Date) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)
            Return BalancoSocialService.PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)(BalancoSocialService.EmServico(ano, mes, dataCessacaoReferencia),
                                                                                           Function(r) BalancoSocialService.EscalaoEtario(r, dataFim))
        End Function

        ''' <summary>SIOE map 5: the staff in service by highest schooling.</summary>
        Public Function GetMapaQuadro_5(idEscola As Integer, ano As Integer, mes As Integer, dataCessacaoReferencia As Date) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro5)
            Return BalancoSocialService.PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro5)(BalancoSocialService.EmServico(ano, mes, dataCessacaoReferencia), AddressOf BalancoSocialService.Escolaridade)
        End Function

        ''' <summary>SIOE map 3.1: the month's pay of all the staff paid, per category.</summary>
        Public Function GetMapaQuadro3_1(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)
            Return MapaRemuneracoes(idEscola, ano, mes, "")
        End Function

        ''' <summary>SIOE map 3.2: as 3.1, for the teaching staff.</summary>
        Public Function GetMapaQuadro3_2(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)
            Return MapaRemuneracoes(idEscola, ano, mes, "S")
        End Function

        ''' <summary>SIOE map 3.3: as 3.1, for the other staff.</summary>
        Public Function GetMapaQuadro3_3(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)
            Return MapaRemuneracoes(idEscola, ano, mes, "N")
        End Function

        ''' <summary>The SQL of the base pay of the salary aliased Vencimento: its base-pay lines paid (rubrics D10/D20/ND10/ND20 of type 1); NULL without any.</summary>
        Friend Shared Function SQLBasePaga(Vencimento As String) As String
            Return "(SELECT SUM(IF(r.TipoAbono = 1 AND r.CodigoInterno IN ('D10', 'D20', 'ND10', 'ND20'), a.Valor, 0)) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = " & Vencimento & ".PK_Vencimento)"
        End Function

        ''' <summary>
        ''' The month's salaries per category: base pay; the holiday and Christmas subsidies (types 3 and 34);
        ''' meal allowance and overtime by the name of the pay item; the other items of base-pay type (not the base-pay rubrics
        ''' D10/D20/ND10/ND20, which the base pay holds) as regular supplements and the rest as other
        ''' supplements; paid hours as weekly hours over the month (52/12 weeks).
        ''' </summary>
        Private Function MapaRemuneracoes(idEscola As Integer, ano As Integer, mes As Integer, docente As String) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.PK_Pessoal, IFNULL(p.Numproc, 0) AS Numproc, IFNULL(p.Nome, '') AS Nome, IFNULL(c.Categoria, IF(p.Docente = 'S', 'Docente', 'Não Docente')) AS Categoria, " &
                "IFNULL(SUM(" & SQLBasePaga("v") & "), 0) AS Base, " &
                "SUM(IFNULL(v.HorarioSemanal, 0)) AS Horas, " &
                "IFNULL(SUM((SELECT SUM(IF(r.TipoAbono IN (3, 34), a.Valor, 0)) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento)), 0) AS SFN, " &
                "IFNULL(SUM((SELECT SUM(IF(r.Designacao LIKE '%efei%', a.Valor, 0)) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento)), 0) AS Refeicao, " &
                "IFNULL(SUM((SELECT SUM(IF(r.Designacao LIKE '%xtraordin%' OR r.Designacao LIKE '%uplementar%', a.Valor, 0)) FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento)), 0) AS TrabSupl, " &
                "IFNULL(SUM((SELECT SUM(IF(IFNULL(r.TipoAbono, 0) NOT IN (3, 34) AND r.Designacao NOT LIKE '%efei%' AND r.Designacao NOT LIKE '%xtraordin%' AND r.Designacao NOT LIKE '%uplementar%' AND r.TipoAbono = 1 AND IFNULL(r.CodigoInterno, '') NOT IN ('D10', 'D20', 'ND10', 'ND20'), a.Valor, 0)) " &
                "FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento)), 0) AS Regular, " &
                "IFNULL(SUM((SELECT SUM(IF(IFNULL(r.TipoAbono, 0) NOT IN (3, 34) AND r.Designacao NOT LIKE '%efei%' AND r.Designacao NOT LIKE '%xtraordin%' AND r.Designacao NOT LIKE '%uplementar%' AND IFNULL(r.TipoAbono, 0) <> 1, a.Valor, 0)) " &
                "FROM VencimentosAbonos a JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono WHERE a.FK_Vencimento = v.PK_Vencimento)), 0) AS Outros " &
                "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional " &
                "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND (@d = '' OR IF(p.Docente = 'S', 'S', 'N') = @d) GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, c.Categoria, p.Docente",
                SQL.Parameter("e", idEscola), SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("d", docente))
            Dim linhas As New Dictionary(Of String, DALDTOsPESSOAL.DTOMapaDGAEPQuadro31)
            For Each r As DataRow In dt.Rows
                Dim cat = CStr(r("Categoria"))
                If Not linhas.ContainsKey(cat) Then linhas(cat) = New DALDTOsPESSOAL.DTOMapaDGAEPQuadro31 With {.Nome_Categoria = cat}
                Dim l = linhas(cat)
                l.Numero_Func += 1
                l.Total_RemunBase += CDbl(r("Base"))
                l.Total_SFN += CDbl(r("SFN"))
                l.Total_SubRefeicao += CDbl(r("Refeicao"))
                l.Total_SuplRemunRegul += CDbl(r("Regular"))
                l.Total_RemunTrabSupl += CDbl(r("TrabSupl"))
                l.Total_OutrosSupl += CDbl(r("Outros"))
                l.Total_HorasRemun += Math.Round(CDbl(r("Horas")) * 52 / 12, 2)
                l.Lista_Pessoal.Add(New DALDTOs.DTODadosFuncIdentificacao With {.PK_Pessoal = CInt(r("PK_Pessoal")), .NumProc = CInt(r("Numproc")), .Nome = CStr(r("Nome"))})
            Next
            Return linhas.Values.OrderBy(Function(x) x.Nome_Categoria).ToList()
        End Function

    End Class

End Namespace

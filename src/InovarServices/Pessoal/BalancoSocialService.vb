Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The social balance tables (Gestão » Balanço Social) and the staff counts of the SIOE maps:
    ''' the staff in service at the end of the month (no cessation by then, or by the reference date
    ''' given), per category, counted by sex in the columns of each table.
    ''' </summary>
    Partial Public Class BalancoSocialService

        Private Const Pessoas As String =
            "SELECT p.PK_Pessoal, IFNULL(p.Numproc, 0) AS Numproc, IFNULL(p.Nome, '') AS Nome, IFNULL(p.Sexo, '') AS Sexo, p.DataNascimento, p._DataIngressoCarreira, " &
            "p.Data_CessacaoFuncao, p.FK_MotivoCessacaoFuncao, IFNULL(p._GrauIncapacidade, 0) AS GrauIncapacidade, IFNULL(n.Nacionalidade, '') AS Nacionalidade, " &
            "IFNULL(a.Abreviatura, '') AS Vinculo, IFNULL(a.DoQuadro, 0) AS DoQuadro, IFNULL(c.Categoria, IF(p.Docente = 'S', 'Docente', 'Não Docente')) AS Categoria, " &
            "(SELECT MAX(f.CodFormacao) FROM PessoalHabilitacoes h JOIN FormacoesAcademicas f ON f.PK_FormacaoAcademica = h.FK_Habilitacao WHERE h.IDFuncionario = p.PK_Pessoal) AS Formacao " &
            "FROM Pessoal p LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional LEFT JOIN Me_Acesso a ON a.Pk_Me_Acesso = p.Vinculo " &
            "LEFT JOIN Nacionalidades n ON n.PK_Nacionalidade = p.FK_Nacionalidade "

        ''' <summary>The last day of the month.</summary>
        Friend Shared Function FimDoMes(ano As Integer, mes As Integer) As Date
            Return New Date(ano, Math.Max(1, Math.Min(12, mes)), 1).AddMonths(1).AddDays(-1)
        End Function

        ''' <summary>The staff in service on the date: none left before it (or before the reference date, when one is given).</summary>
        Friend Shared Function EmServico(ano As Integer, mes As Integer, dataCessacaoReferencia As Date) As List(Of DataRow)
            Dim corte = If(dataCessacaoReferencia = Date.MinValue, FimDoMes(ano, mes), dataCessacaoReferencia)
            Return SQL.Q(SQL.BdItem.Pessoal, Pessoas & "WHERE p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao > @d ORDER BY p.Nome", SQL.Parameter("d", corte)).Rows.Cast(Of DataRow).ToList()
        End Function

        ''' <summary>Whole years from one date to another (0 when the first is missing).</summary>
        Friend Shared Function Anos(desde As Object, ate As Date) As Integer
            If desde Is Nothing OrElse IsDBNull(desde) Then Return -1
            Dim d = CDate(desde)
            Dim n = ate.Year - d.Year
            If ate < d.AddYears(n) Then n -= 1
            Return n
        End Function

        ''' <summary>
        ''' One line per category: each person adds 1 to the column coluna(person) & "_M" or "_F"
        ''' (by the sex recorded; "" or Nothing leaves them out) and joins the line's staff list.
        ''' </summary>
        Friend Shared Function PorCategoria(Of T As {DALDTOsPESSOAL.DTOMapaPorCategoria, New})(pessoas As IEnumerable(Of DataRow), coluna As Func(Of DataRow, String)) As List(Of T)
            Dim linhas As New Dictionary(Of String, T)
            For Each r In pessoas
                Dim c = coluna(r)
                Dim sexo = UCase(Left(CStr(r("Sexo")), 1))
                If String.IsNullOrEmpty(c) OrElse (sexo <> "M" AndAlso sexo <> "F") Then Continue For
                Dim cat = CStr(r("Categoria"))
                If Not linhas.ContainsKey(cat) Then linhas(cat) = New T With {.Nome_Categoria = cat}
                Dim l = linhas(cat)
                Dim p = GetType(T).GetProperty(c & "_" & sexo)
                p.SetValue(l, CInt(p.GetValue(l)) + 1)
                If sexo = "M" Then l.Total_M += 1 Else l.Total_F += 1
                l.Lista_Pessoal.Add(New DALDTOs.DTODadosFuncIdentificacao With {.PK_Pessoal = CInt(r("PK_Pessoal")), .NumProc = CInt(r("Numproc")), .Nome = CStr(r("Nome")), .Sexo = sexo})
            Next
            Return linhas.Values.OrderBy(Function(x) x.Nome_Categoria).ToList()
        End Function

        ''' <summary>The age bracket of the table (Menos20, I2024 ... I6569, Mais70) on the date; Nothing without a birth date.</summary>
        Friend Shared Function EscalaoEtario(r As DataRow, data As Date) As String
            Dim idade = Anos(r("DataNascimento"), data)
            If idade < 0 Then Return Nothing
            If idade < 20 Then Return "Menos20"
            If idade >= 70 Then Return "Mais70"
            Dim i = idade - idade Mod 5
            Return "I" & i & (i + 4)
        End Function

        ''' <summary>The schooling column (Menos4 ... Doutoramento) of the highest qualification recorded; a post-graduation counts as a degree.</summary>
        Friend Shared Function Escolaridade(r As DataRow) As String
            If IsDBNull(r("Formacao")) Then Return Nothing
            Dim colunas = {"Menos4", "Ano4", "Ano6", "Ano9", "Ano11", "Ano12", "Bacharelato", "Licenciatura", "Mestrado", "Doutoramento", "Licenciatura"}
            Dim cod = CInt(r("Formacao"))
            Return If(cod >= 1 AndAlso cod <= colunas.Length, colunas(cod - 1), Nothing)
        End Function

        ''' <summary>Table 1: appointment (the school's or zone board), open-ended contract (CTI), fixed term (contracts CTR/CTRT) and the other ties as open term.</summary>
        Public Function GetMapaQ_1(idEscola As Integer, ano As Integer, mes As Integer, dataCessacaoReferencia As Date, multiMoeda As Boolean) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro1)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro1)(EmServico(ano, mes, dataCessacaoReferencia),
                Function(r) If(CStr(r("Vinculo")) = "CTI", "QuadroCit", If(CBool(r("DoQuadro")), "Nomeacao", If(CStr(r("Vinculo")).StartsWith("CTR"), "TermoCerto", "TermoIncerto"))))
        End Function

        ''' <summary>Table 2: age brackets at 31 December of the year.</summary>
        Public Function GetMapaQ_2(idEscola As Integer, ano As Integer, mes As Integer, dataCessacao As Date, dataCessacaoReferencia As Date) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)(EmServico(ano, mes, dataCessacaoReferencia), Function(r) EscalaoEtario(r, New Date(ano, 12, 31)))
        End Function

        ''' <summary>Table 6: as table 2, for the staff with a disability of 60% or more.</summary>
        Public Function GetMapaQ_6(idEscola As Integer, ano As Integer, mes As Integer, dataCessacao As Date) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro4)(EmServico(ano, mes, Date.MinValue).Where(Function(r) CInt(r("GrauIncapacidade")) >= 60),
                                                                    Function(r) EscalaoEtario(r, New Date(ano, 12, 31)))
        End Function

        ''' <summary>Table 3: years since entering the career, at the end of the month.</summary>
        Public Function GetMapaQ_3(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOBalSocialQuadro3)
            Dim fim = FimDoMes(ano, mes)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOBalSocialQuadro3)(EmServico(ano, mes, Date.MinValue),
                Function(r)
                    Dim n = Anos(r("_DataIngressoCarreira"), fim)
                    If n < 0 Then Return Nothing
                    If n < 5 Then Return "Menos5Anos"
                    If n >= 40 Then Return "Mais40"
                    Dim i = n - n Mod 5
                    Return "Ano" & i & (i + 4)
                End Function)
        End Function

        ''' <summary>Table 4: highest schooling.</summary>
        Public Function GetMapaQ_4(idEscola As Integer, ano As Integer, mes As Integer, dataCessacaoReferencia As Date) As List(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro5)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOMapaDGAEPQuadro5)(EmServico(ano, mes, dataCessacaoReferencia), AddressOf Escolaridade)
        End Function

        ''' <summary>Table 5: the foreign staff, from the European Union, from Portuguese-speaking countries or from elsewhere.</summary>
        Public Function GetMapaQ_5(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOBalSocialQuadro5)
            Dim ue = {"Espanhola", "Francesa", "Italiana", "Alemã", "Belga", "Holandesa", "Neerlandesa", "Irlandesa", "Luxemburguesa", "Austríaca", "Grega", "Polaca", "Romena", "Búlgara",
                      "Checa", "Eslovaca", "Húngara", "Sueca", "Finlandesa", "Dinamarquesa", "Estónia", "Letã", "Lituana", "Eslovena", "Croata", "Cipriota", "Maltesa"}
            Dim cplp = {"Brasileira", "Angolana", "Cabo-verdiana", "Moçambicana", "Guineense", "São-tomense", "Timorense", "Equato-guineense"}
            Return PorCategoria(Of DALDTOsPESSOAL.DTOBalSocialQuadro5)(EmServico(ano, mes, Date.MinValue),
                Function(r)
                    Dim n = CStr(r("Nacionalidade"))
                    If n = "" OrElse n = "Portuguesa" Then Return Nothing
                    Return If(ue.Contains(n), "UniaoEuropeia", If(cplp.Contains(n), "CPLP", "Outros"))
                End Function)
        End Function

        ''' <summary>Table 9: the staff who left in the year up to the end of the month, by the reason recorded.</summary>
        Public Function GetMapaQ_9(idEscola As Integer, ano As Integer, mes As Integer) As List(Of DALDTOsPESSOAL.DTOBalSocialQuadro9)
            Dim motivos As New Dictionary(Of Integer, String) From {{1, "Caducidade"}, {2, "Resolucao"}, {3, "Reforma"}, {4, "Idade"}, {5, "Morte"}, {6, "Mobilidade"}, {7, "Denuncia"}}
            Dim saidas = SQL.Q(SQL.BdItem.Pessoal, Pessoas & "WHERE p.Data_CessacaoFuncao BETWEEN @i AND @f ORDER BY p.Nome",
                               SQL.Parameter("i", New Date(ano, 1, 1)), SQL.Parameter("f", FimDoMes(ano, mes))).Rows.Cast(Of DataRow)
            Return PorCategoria(Of DALDTOsPESSOAL.DTOBalSocialQuadro9)(saidas,
                Function(r) If(Not IsDBNull(r("FK_MotivoCessacaoFuncao")) AndAlso motivos.ContainsKey(CInt(r("FK_MotivoCessacaoFuncao"))), motivos(CInt(r("FK_MotivoCessacaoFuncao"))), "Outras"))
        End Function

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>Checks of a payroll month (TabValidacaoFolhasReqNegativo): the rubrics with a negative amount in the saved sheets and in the funds requests.</summary>
    Public Class ValidadorVencService

        ''' <summary>The month's saved sheets (every funding source), each with only its rubrics that have a negative activity amount; sheets with none are left out.</summary>
        Public Function Check_AbonosNegativosFolhasVenc(IDEscola As Integer, Ano As Integer, Mes As Integer, TratarDiasHorarioIncompleto As Boolean, NIFEscola As String) As DTOFolhaVencimentos
            ' The result starts with only the year and month; a sheet is added below only if it
            ' keeps at least one rubric after filtering, so a month with no negative amounts
            ' returns this object with an empty list.
            Dim F As New DTOFolhaVencimentos With {.Ano_Folha = Ano, .Mes_Folha = Mes}
            ' Rows come ordered by funding source and then sheet number, so the kept sheets appear
            ' in that order.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m ORDER BY FonteFinanciamento, NumeroFolha",
                                           SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows
                ' Loads the full description of one sheet, with all its rubrics, from the sheet's
                ' key.
                Dim d = UtilVencimentosFolhas.DaFolhaDescricao(CInt(r(0)))
                ' A rubric is kept when any one of its eight activity amounts is below zero. For
                ' example, a rubric with 190 = 50 and 519 = -10 stays, while one whose amounts are
                ' all zero or positive is removed.
                d.FolhaVencDescr_Rubricas.RemoveAll(Function(x) Not {x.Activ190_Valor, x.Activ191_Valor, x.Activ192_Valor, x.Activ197_Valor, x.Activ198_Valor, x.Activ199_Valor, x.Activ957_Valor, x.Activ519_Valor}.Any(Function(v) v < 0))
                ' Sheets left with no rubric after filtering are skipped, so every sheet returned
                ' has at least one negative amount.
                If d.FolhaVencDescr_Rubricas.Count > 0 Then F.FolhaVenc_Descricao.Add(d)
            Next
            Return F
        End Function

        ''' <summary>The rubric lines of the month's funds requests with a negative activity amount.</summary>
        Public Function Check_AbonosNegativosReqFundos(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTORequisicaoFundosRubrica)
            ' LEAST keeps a line when its smallest activity amount is negative. In MySQL, LEAST
            ' returns NULL if any argument is NULL, so such a line fails the comparison. The LEFT
            ' JOIN keeps lines whose rubric is not found in TabelaRubrica. Valor_Total adds the
            ' same eight columns through Numero.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT r.*, tr.Designacao FROM RequisicaoFundos_Rubricas r JOIN RequisicaoFundos q ON q.PK_RequisicaoFundos = r.FK_RequisicaoFundos " &
                         "LEFT JOIN TabelaRubrica tr ON tr.Pk_TabelaRubrica = r.FK_Rubrica WHERE q.FK_Escola = @e AND q.Ano_Requisicao = @a AND q.Mes_Requisicao = @m AND " &
                         "LEAST(r.Valor_Activ190, r.Valor_Activ191, r.Valor_Activ192, r.Valor_Activ197, r.Valor_Activ198, r.Valor_Activ199, r.Valor_Activ957, r.Valor_Activ519) < 0 ORDER BY r.PK_RequisicaoFundos_Rubrica",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).AsEnumerable().
                Select(Function(x) New DTORequisicaoFundosRubrica With {.PK_RequisicaoFundos_Rubrica = CInt(x("PK_RequisicaoFundos_Rubrica")), .FK_Rubrica = VencimentosService.Inteiro(x("FK_Rubrica")),
                    .Sigla_Rubrica = VencimentosService.Texto(x("Sigla_Rubrica")), .Descricao_Rubrica = VencimentosService.Texto(x("Designacao")),
                    .Valor_Activ190 = VencimentosService.Numero(x("Valor_Activ190")), .Valor_Activ191 = VencimentosService.Numero(x("Valor_Activ191")), .Valor_Activ192 = VencimentosService.Numero(x("Valor_Activ192")),
                    .Valor_Activ197 = VencimentosService.Numero(x("Valor_Activ197")), .Valor_Activ198 = VencimentosService.Numero(x("Valor_Activ198")), .Valor_Activ199 = VencimentosService.Numero(x("Valor_Activ199")),
                    .Valor_Activ957 = VencimentosService.Numero(x("Valor_Activ957")), .Valor_Activ519 = VencimentosService.Numero(x("Valor_Activ519")),
                    .Valor_Total = {"190", "191", "192", "197", "198", "199", "957", "519"}.Sum(Function(a) VencimentosService.Numero(x("Valor_Activ" & a)))}).ToList()
        End Function

    End Class

End Namespace

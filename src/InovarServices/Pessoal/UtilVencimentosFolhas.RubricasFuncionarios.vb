Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosFolhas

        ''' <summary>The rubrics of the school's saved payroll sheets of the year (PE047's chooser): rubric key (FK_Abono), economic classification and designation.</summary>
        Public Function GetRubricasUsadasFolhasVencimentos(IDEscola As Integer, Ano As Integer) As List(Of DTOVencimentoAbono)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT r.FK_Rubrica, IFNULL(tr.ClassificacaoEconomica, r.Sigla_Rubrica), IFNULL(tr.Designacao, '') FROM FolhasVencDescrRubricas r " &
                         "JOIN FolhasVencimentos f ON f.PK_FolhaVencimentos = r.FK_FolhaVencimentos LEFT JOIN TabelaRubrica tr ON tr.Pk_TabelaRubrica = r.FK_Rubrica " &
                         "WHERE f.Fk_Escola = @e AND f.Ano = @a AND r.FK_Rubrica IS NOT NULL ORDER BY 2, 3", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).AsEnumerable _
                .Select(Function(r) New DTOVencimentoAbono With {.FK_Abono = CInt(r(0)), .Classificacao_Economica = VencimentosService.Texto(r(1)), .Nome_Abono = VencimentosService.Texto(r(2))}).ToList
        End Function

        ''' <summary>The contract types (0 for none) of the month's salaries of a funding source.</summary>
        Public Function DaListaVinculosNosVencimentos(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT COALESCE(FK_Vinculo, 0) FROM Vencimentos WHERE FK_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff ORDER BY 1", Chave(IDEscola, Ano, Mes, FF)) _
                .AsEnumerable.Select(Function(r) CInt(r(0))).ToList
        End Function

        ''' <summary>
        ''' The staff paid a rubric in the month's salaries of a sheet (its contract type; all for a single sheet), one line each: the
        ''' staff key as text (Classificacao_Economica), -1 for teaching staff and 0 for the others (PK_VencimentoAbonos) and the value.
        ''' An employer's sheet (ADSE, CGA, SS) takes the staff with that deduction's employer part instead.
        ''' </summary>
        Public Function GetValoresAbonosFolhaVencimentosComFuncionarios(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, FK_Vinculo As Integer, FolhaUnica As Boolean, FK_Rubrica As Integer,
                                                                        EntidadeADSE As Boolean, EntidadeCGA As Boolean, EntidadeSS As Boolean, SoRetroactivos As Boolean, Excluir As List(Of String)) As List(Of DTOVencimentoAbono)
            Dim Entidade = If(EntidadeADSE, "ADSE", If(EntidadeCGA, "CGA", If(EntidadeSS, "SS", "")))
            Dim Origem = If(Entidade = "", "JOIN VencimentosAbonos x ON x.FK_Vencimento = v.PK_Vencimento AND x.FK_Abono = @r",
                            "JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento AND IFNULL(vd.ValorEntidade, 0) <> 0 JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto AND d.Desconto = @d")
            Dim Valor = If(Entidade = "", "x.Valor", "vd.ValorEntidade")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.FK_Pessoal, MAX(p.Docente), SUM(" & Valor & ") FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " & Origem &
                         " WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff AND (@u OR COALESCE(v.FK_Vinculo, 0) = @v) GROUP BY v.FK_Pessoal",
                         Chave(IDEscola, Ano, Mes, FF).Concat({SQL.Parameter("r", FK_Rubrica), SQL.Parameter("d", Entidade), SQL.Parameter("u", FolhaUnica), SQL.Parameter("v", FK_Vinculo)}).ToArray).AsEnumerable _
                .Where(Function(r) Excluir Is Nothing OrElse Not Excluir.Contains(CStr(r(0)))) _
                .Select(Function(r) New DTOVencimentoAbono With {.FK_Abono = FK_Rubrica, .Classificacao_Economica = CStr(r(0)), .PK_VencimentoAbonos = If(VencimentosService.EDocente(r(1)), -1, 0),
                                                                 .Valor_Abono = VencimentosService.Numero(r(2))}).ToList
        End Function

        ''' <summary>The staff behind a sheet's rubric (JRelFuncFolhas): one line a person and salary activity, with the person's key in
        ''' Classificacao_Economica, the name in Nome_Abono, the activity in Tipo_Abono and the rubric's value of the month.</summary>
        Public Function GetValoresAbonosFolhaVencimentosComFuncionarios(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, FK_Vinculo As Integer, FolhaUnica As Boolean, FK_Rubrica As Integer) As List(Of DTOVencimentoAbono)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.FK_Pessoal, MAX(p.Nome), v.Actividade, SUM(x.Valor) FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "JOIN VencimentosAbonos x ON x.FK_Vencimento = v.PK_Vencimento AND x.FK_Abono = @r WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff " &
                         "AND (@u OR COALESCE(v.FK_Vinculo, 0) = @v) GROUP BY v.FK_Pessoal, v.Actividade",
                         Chave(IDEscola, Ano, Mes, FF).Concat({SQL.Parameter("r", FK_Rubrica), SQL.Parameter("u", FolhaUnica), SQL.Parameter("v", FK_Vinculo)}).ToArray).AsEnumerable _
                .Select(Function(r) New DTOVencimentoAbono With {.FK_Abono = FK_Rubrica, .Classificacao_Economica = CStr(r(0)), .Nome_Abono = VencimentosService.Texto(r(1)),
                                                                 .Tipo_Abono = VencimentosService.Inteiro(r(2)), .Valor_Abono = VencimentosService.Numero(r(3))}).ToList
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>Whether the sheets replacing the employer's contributions of September 2014 were already made (sheets of October 2014 so described).</summary>
        Public Function CheckJaCriouFolhasReposicaoEntidadePatrSet2014() As Boolean
            ' Counts the October 2014 sheets whose description starts with "Reposição Entidade
            ' Patronal" in every school, since there is no school filter, so one such sheet
            ' anywhere makes this True. CriaFolhasReposicaoEntidadePatrSet2014 writes descriptions
            ' of exactly that form.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Ano = 2014 AND Mes = 10 AND Descricao LIKE 'Reposição Entidade Patronal%'").Rows(0)(0)) > 0
        End Function

        ''' <summary>Refunds the employer's contributions of September 2014 (JAuxReporEntidadePatronalSet2014): one sheet added by hand in October 2014 (funding source 111) for each entity with an amount; returns the month they went into.</summary>
        Public Function CriaFolhasReposicaoEntidadePatrSet2014(ValorCGA As Double, ValorSS As Double, ValorADSE As Double, LogUtilizadorIP As String) As Integer
            ' One funding source for 2014 is fetched once. Every sheet below uses it, and sheet
            ' numbers are counted within it.
            Dim FF = GLOBAL_.FFService.GetFF_111(2014, "")
            ' Each pair holds an entity label and its amount. The label ends the sheet
            ' description, for example "Reposição Entidade Patronal CGA".
            For Each par In {("CGA", ValorCGA), ("SS", ValorSS), ("ADSE", ValorADSE)}
                ' Only a zero amount is skipped. With CGA 100, SS 0 and ADSE 50, two sheets are
                ' inserted; a negative amount still gets a sheet.
                If par.Item2 = 0 Then Continue For
                ' The sheet number is one above the highest among this school's October 2014
                ' sheets of that funding source, or 1 when there are none. The amount fills both
                ' the gross and net values, with no deductions. Each pass sees the row inserted by
                ' the one before, so numbers run on, for example 4, 5, 6.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido, TotalDescontos, ValorLiquido, RegistoManual, DataCriacao, DataAlteracao) " &
                      "SELECT @e, 2014, 10, @ff, COALESCE(MAX(NumeroFolha), 0) + 1, @d, @v, 0, @v, 1, NOW(), NOW() FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2014 AND Mes = 10 AND FonteFinanciamento = @ff",
                      SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola), SQL.Parameter("ff", FF), SQL.Parameter("d", "Reposição Entidade Patronal " & par.Item1), SQL.Parameter("v", par.Item2))
            Next
            ' The month is fixed because the inserts above always write month 10.
            Return 10
        End Function

        ''' <summary>The QUALATIA amounts of a rubric and activity in the month: each a rubric line of the month's hand-made "QUALATIA" sheet of that funding source.</summary>
        Public Function GetValoresVencQUALATIA(Ano As Integer, Mes As Integer, FF As Integer, FKRubrica As Integer, Atividade As Integer) As List(Of DALDTOs.DTOFolhaVencDescrRubricas)
            ' The activity picks the one column that is both read and filtered on, so lines
            ' holding zero there are left out. FK_Rubrica in the result comes from the argument,
            ' not from the row.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT r.PK_FolhaVencDescrRubricas, r.Sigla_Rubrica, " & ColunaQUALATIA(Atividade) & " FROM FolhasVencDescrRubricas r JOIN FolhasVencimentos f ON f.PK_FolhaVencimentos = r.FK_FolhaVencimentos " &
                         "WHERE f.Fk_Escola = @e AND f.Ano = @a AND f.Mes = @m AND f.FonteFinanciamento = @ff AND f.Descricao = 'QUALATIA' AND r.FK_Rubrica = @r AND " & ColunaQUALATIA(Atividade) & " <> 0 ORDER BY r.PK_FolhaVencDescrRubricas",
                         SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("r", FKRubrica)).AsEnumerable().
                Select(Function(x) New DALDTOs.DTOFolhaVencDescrRubricas With {.PK_FolhaVencDescrRubricas = CInt(x(0)), .FK_Rubrica = FKRubrica, .Sigla_Rubrica = VencimentosService.Texto(x(1)), .Valor_Total = VencimentosService.Numero(x(2))}).ToList()
        End Function

        ''' <summary>Saves one QUALATIA amount (a new one when PK is 0), making the month's "QUALATIA" sheet when there is none; the sheet's value is the sum of its amounts.</summary>
        Public Sub SaveFolhaQUALATIAValores(PK As Integer, Ano As Integer, Mes As Integer, FF As Integer, Atividade As Integer, FKRubrica As Integer, Rubrica As String, Valor As Double)
            ' One parameter set serves the lookup, the insert and the repeated lookup of the
            ' month's sheet.
            Dim ps = {SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)}
            Dim Folha = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND Descricao = 'QUALATIA'", ps)
            ' When there is no sheet yet, an empty one with zero totals is numbered after the
            ' month's highest sheet of that funding source. It is then read back to get its key.
            If Folha.Rows.Count = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido, TotalDescontos, ValorLiquido, RegistoManual, DataCriacao, DataAlteracao) " &
                      "SELECT @e, @a, @m, @ff, COALESCE(MAX(NumeroFolha), 0) + 1, 'QUALATIA', 0, 0, 0, 1, NOW(), NOW() FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff", ps)
                Folha = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND Descricao = 'QUALATIA'", ps)
            End If
            ' If several QUALATIA sheets match, the first row returned is used.
            Dim pkFolha = CInt(Folha.Rows(0)(0))
            ' A new line stores the value only in the activity's column. An existing line is found
            ' by PK alone, so its sheet, rubric and other columns stay unchanged.
            If PK = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, " & ColunaQUALATIA(Atividade) & ") VALUES (@f, @r, @s, @v)",
                      SQL.Parameter("f", pkFolha), SQL.Parameter("r", FKRubrica), SQL.Parameter("s", Rubrica), SQL.Parameter("v", Valor))
            Else
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencDescrRubricas SET " & ColunaQUALATIA(Atividade) & " = @v WHERE PK_FolhaVencDescrRubricas = @pk", SQL.Parameter("v", Valor), SQL.Parameter("pk", PK))
            End If
            ' The sheet's totals are recomputed from all its lines after every save.
            SomaFolhaQUALATIA(pkFolha)
        End Sub

        Public Sub DeleteFolhaQUALATIAValor(PK As Integer)
            ' The sheet key is read before the delete, because the line is gone afterwards. An
            ' unknown PK deletes nothing and leaves every total as it was.
            Dim Folha = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_FolhaVencimentos FROM FolhasVencDescrRubricas WHERE PK_FolhaVencDescrRubricas = @pk", SQL.Parameter("pk", PK))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencDescrRubricas WHERE PK_FolhaVencDescrRubricas = @pk", SQL.Parameter("pk", PK))
            If Folha.Rows.Count > 0 Then SomaFolhaQUALATIA(CInt(Folha.Rows(0)(0)))
        End Sub

        ''' <summary>The rubric line's column of an activity (190 for one without its own column).</summary>
        Private Shared Function ColunaQUALATIA(Atividade As Integer) As String
            ' Activities 191, 192, 197, 198, 199, 957 and 519 have their own columns, and any
            ' other activity, for example 500, maps to "Activ190_Valor". The result is always one
            ' of these eight column names, which are built into the SQL text.
            Return "Activ" & If({191, 192, 197, 198, 199, 957, 519}.Contains(Atividade), Atividade, 190) & "_Valor"
        End Function

        Private Shared Sub SomaFolhaQUALATIA(PKFolha As Integer)
            ' Sets the sheet's gross value to the sum of all eight activity columns over its
            ' lines, or 0 when it has none. MySQL applies SET assignments left to right, so the
            ' net value takes the new sum, while total deductions are left untouched.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos f SET f.ValorIliquido = (SELECT COALESCE(SUM(Activ190_Valor + Activ191_Valor + Activ192_Valor + Activ197_Valor + Activ198_Valor + Activ199_Valor + Activ957_Valor + Activ519_Valor), 0) " &
                  "FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos = f.PK_FolhaVencimentos), f.ValorLiquido = f.ValorIliquido, f.DataAlteracao = NOW() WHERE f.PK_FolhaVencimentos = @f", SQL.Parameter("f", PKFolha))
        End Sub

    End Class

End Namespace

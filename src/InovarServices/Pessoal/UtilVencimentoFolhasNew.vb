Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>Moving a month's salaries and sheet amounts between funding sources (MenuFolhas' "Outras Operações").</summary>
    Public Class UtilVencimentoFolhasNew

        ''' <summary>The month's salaries of the signed-in school charged to a funding source other than FF, with the employer's CGA (deduction type 4) or SS (type 12) contribution.</summary>
        Public Function GetVencimentosParaMudarFF(Ano As Integer, Mes As Integer, FF As Integer) As List(Of DTOVencimentosMudaFF)
            ' One row per salary of the signed-in school in the given year and month whose funding
            ' source is not FF, mapped by column position r(0) to r(7). EP sums the employer's
            ' value over the salary's deductions of type 4 or 12. In TipoEP, MAX(d.Tipo = 4) is 1
            ' as soon as any of those rows is type 4, which gives 'CGA'. A salary with only type
            ' 12, or with neither type, gets 'SS', because IF of 0 or NULL takes the else branch.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, p.Numproc, p.Nome, v.FonteFinanciamento, v.Actividade, v.TotalAbonos, " &
                         "(SELECT SUM(vd.ValorEntidade) FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo IN (4, 12)) AS EP, " &
                         "(SELECT IF(MAX(d.Tipo = 4), 'CGA', 'SS') FROM VencimentosDescontos vd JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE vd.FK_Vencimento = v.PK_Vencimento AND d.Tipo IN (4, 12)) AS TipoEP " &
                         "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento <> @ff",
                         SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).AsEnumerable().
                Select(Function(r) New DTOVencimentosMudaFF With {._FKVencimento = CInt(r(0)), ._Processo = VencimentosService.Inteiro(r(1)), ._Nome = VencimentosService.Texto(r(2)),
                    ._FF = CInt(r(3)), ._Atividade = CInt(r(4)), ._ValorIliquido = VencimentosService.Numero(r(5)), ._ValorEntidadePatronal = VencimentosService.Numero(r(6)),
                    ._TipoEntidadePatronal = VencimentosService.Texto(r(7))}).ToList()
        End Function

        ''' <summary>Charges the given salaries to FFNova, then recalculates the saved sheets of every funding source they left or joined.</summary>
        Public Sub SaveVencimentos_MudarFF(Ano As Integer, Mes As Integer, Vencimentos As List(Of Integer), FFNova As Integer, EscolaContinente As Boolean, TratarDiasHorarioIncompleto As Boolean,
                                          UtilizadorLOG As String, Progresso As InovarMais.Core.Shared.ProgressReporter, NIFEscola As String)
            ' Read once, so every salary and every sheet below uses the same school key.
            Dim IDEscola = Global.Pessoal.UserHelper.IDDaEscola
            ' FFs gathers every funding source whose sheet may change. It starts with the target,
            ' and each distinct source a salary leaves is added once. For example, moving salaries
            ' from 111 and 123 to 242 gives {242, 111, 123}.
            Dim FFs As New List(Of Integer) From {FFNova}
            ' One progress step per salary, plus a final one for the sheet recalculation.
            Progresso.SetMinMax(0, Vencimentos.Count + 1)
            For i = 0 To Vencimentos.Count - 1
                ' The same salary/target pair serves the lookup of the old source, the search for
                ' a target salary and the plain move.
                Dim ps = {SQL.Parameter("v", Vencimentos(i)), SQL.Parameter("ff", FFNova)}
                ' The old source must be read before the update, because afterwards the row either
                ' carries FFNova or is deleted.
                Dim antiga = VencimentosService.Inteiro(SQL.Q(SQL.BdItem.Pessoal, "SELECT FonteFinanciamento FROM Vencimentos WHERE PK_Vencimento = @v", ps).AsEnumerable().Select(Function(r) r(0)).FirstOrDefault())
                If Not FFs.Contains(antiga) Then FFs.Add(antiga)
                ' A person with a salary of the month in FFNova already: this one's allowances, deductions and totals join it.
                Dim alvo = SQL.Q(SQL.BdItem.Pessoal, "SELECT n.PK_Vencimento FROM Vencimentos v JOIN Vencimentos n ON n.FK_Escola = v.FK_Escola AND n.FK_Pessoal = v.FK_Pessoal AND n.Ano = v.Ano AND n.Mes = v.Mes " &
                                 "WHERE v.PK_Vencimento = @v AND n.FonteFinanciamento = @ff", ps)
                ' When the person has no salary of that month in FFNova yet, only the funding
                ' source of this row changes; its allowances and deductions stay attached to it.
                If alvo.Rows.Count = 0 Then
                    SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET FonteFinanciamento = @ff, DataAlteracao = NOW() WHERE PK_Vencimento = @v", ps)
                Else
                    ' Merging: the allowances and deductions are first re-pointed to the target
                    ' salary, then the three totals are added, and only then is the moved salary
                    ' deleted. This order keeps the child rows attached to an existing salary. For
                    ' example, a target at 1000/200/800 plus a moved salary at 300/50/250 ends at
                    ' 1300/250/1050.
                    SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosAbonos SET FK_Vencimento = @n WHERE FK_Vencimento = @v; UPDATE VencimentosDescontos SET FK_Vencimento = @n WHERE FK_Vencimento = @v; " &
                          "UPDATE Vencimentos n JOIN Vencimentos v ON v.PK_Vencimento = @v SET n.TotalAbonos = n.TotalAbonos + v.TotalAbonos, n.TotalDescontos = n.TotalDescontos + v.TotalDescontos, " &
                          "n.TotalReceber = n.TotalReceber + v.TotalReceber, n.DataAlteracao = NOW() WHERE n.PK_Vencimento = @n; DELETE FROM Vencimentos WHERE PK_Vencimento = @v",
                          SQL.Parameter("v", Vencimentos(i)), SQL.Parameter("n", alvo.Rows(0)(0)))
                End If
                ' Reports i + 1 so that the last salary reaches Vencimentos.Count.
                Progresso.ReportProgress(i + 1, "Vencimentos", "Mudar FF")
            Next
            ' Sheet recalculation runs only after every salary has moved, so each sheet sees the
            ' final set of salaries.
            Dim folhas As New UtilVencimentosFolhas
            For Each FF In FFs
                ' Only funding sources that already have a saved sheet for the month (key not 0)
                ' are recalculated; sources without one are skipped.
                If folhas.DaDadosFolhaVencimentos(IDEscola, Ano, Mes, FF, EscolaContinente, False, TratarDiasHorarioIncompleto, False, NIFEscola).PK_FolhaVencimentos <> 0 Then
                    folhas.RecalculaFolhasVencimentos(IDEscola, Ano, Mes, FF, True, EscolaContinente, TratarDiasHorarioIncompleto, UtilizadorLOG, New List(Of Integer), NIFEscola)
                End If
            Next
            ' Brings the bar to its maximum of Vencimentos.Count + 1.
            Progresso.ReportProgress(Vencimentos.Count + 1, "Folhas de vencimento", "Mudar FF")
        End Sub

        ''' <summary>Takes each rubric's activity amounts out of its sheet (Remover) and adds them to the other's (Ajustar); each sheet's value becomes the sum of its rubrics.</summary>
        Public Sub AjustaTotaisFolhaVenc_MudaFF(Remover As List(Of DTOFolhaVencDescrRubricas), Ajustar As List(Of DTOFolhaVencDescrRubricas), UtilizadorLOG As String)
            ' Remover rows are paired with sign -1 and Ajustar rows with +1, so one loop subtracts
            ' from the old rubrics and adds to the new ones. For example, a Remover rubric with
            ' Activ190 100 lowers its stored column by 100.
            For Each par In Remover.Select(Function(x) (x, -1)).Concat(Ajustar.Select(Function(x) (x, 1)))
                Dim r = par.Item1, s = par.Item2
                ' Amounts are added to the stored values, not written over them, and only the six
                ' activity columns 190 to 199 change.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencDescrRubricas SET Activ190_Valor = Activ190_Valor + @a, Activ191_Valor = Activ191_Valor + @b, Activ192_Valor = Activ192_Valor + @c, " &
                      "Activ197_Valor = Activ197_Valor + @d, Activ198_Valor = Activ198_Valor + @e2, Activ199_Valor = Activ199_Valor + @f2 WHERE PK_FolhaVencDescrRubricas = @pk",
                      SQL.Parameter("a", s * r.Activ190_Valor), SQL.Parameter("b", s * r.Activ191_Valor), SQL.Parameter("c", s * r.Activ192_Valor), SQL.Parameter("d", s * r.Activ197_Valor),
                      SQL.Parameter("e2", s * r.Activ198_Valor), SQL.Parameter("f2", s * r.Activ199_Valor), SQL.Parameter("pk", r.PK_FolhaVencDescrRubricas))
                ' After each rubric, its sheet's ValorIliquido is re-summed over all of that
                ' sheet's rubrics, including Activ957 and Activ519, which this method leaves as
                ' they are; a sheet with no rubrics gets 0. MySQL evaluates single-table SET
                ' assignments left to right, so ValorLiquido uses the new ValorIliquido. For
                ' example, 1500 with NULL TotalDescontos gives 1500.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos f SET f.ValorIliquido = (SELECT COALESCE(SUM(Activ190_Valor + Activ191_Valor + Activ192_Valor + Activ197_Valor + Activ198_Valor + Activ199_Valor + Activ957_Valor + Activ519_Valor), 0) " &
                      "FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos = f.PK_FolhaVencimentos), f.ValorLiquido = f.ValorIliquido - COALESCE(f.TotalDescontos, 0), f.DataAlteracao = NOW() " &
                      "WHERE f.PK_FolhaVencimentos = (SELECT FK_FolhaVencimentos FROM FolhasVencDescrRubricas WHERE PK_FolhaVencDescrRubricas = @pk)", SQL.Parameter("pk", r.PK_FolhaVencDescrRubricas))
            Next
        End Sub

    End Class

End Namespace

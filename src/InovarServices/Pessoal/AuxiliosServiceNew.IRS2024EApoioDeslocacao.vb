Imports InovarMais.Core
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosServiceNew

        Private Const MesIRSSetOut2024 As Integer = 11

        ''' <summary>
        ''' The saved November 2024 salaries with their IRS corrected for the September/October 2024
        ''' tables: the withholding of the person's table on the month's taxable pay against the one
        ''' saved, and the net pay and transfer that follow.
        ''' </summary>
        Public Function GetVencimentosParaIRSRetroSetOut2024() As List(Of DTOPessoalCorrIRSSetOut2024)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, v.FK_Pessoal, v.TotalAbonos, v.TotalDescontos, v.TotalReceber, COALESCE(v.DataAlteracao, v.DataCriacao) AS Ultima, p.Numproc, p.Nome, " &
                           "vd.Valor AS IRS, vd.Incidencia FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                           "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.Ano = 2024 AND v.Mes = @mes AND d.Tipo = 5 ORDER BY p.Numproc", SQL.Parameter("mes", MesIRSSetOut2024))
            Dim lista As New List(Of DTOPessoalCorrIRSSetOut2024)
            For Each r As DataRow In dt.Rows
                Dim corrigido = TabelasIRSService.RetencaoDaPessoa(CInt(r("FK_Pessoal")), 2024, VencimentosService.Numero(r("Incidencia"))).Valor_Desconto
                Dim atual = VencimentosService.Numero(r("IRS"))
                Dim descontos = VencimentosService.Numero(r("TotalDescontos"))
                lista.Add(New DTOPessoalCorrIRSSetOut2024 With {._PKVencimento = CInt(r("PK_Vencimento")), ._NumeroProcesso = VencimentosService.Inteiro(r("Numproc")), ._Nome = VencimentosService.Texto(r("Nome")),
                    ._DescontoIRSAtual = atual, ._DescontoIRSCorrigido = corrigido, ._TotalDescontosAtual = descontos, ._TotalDescontosCorrigido = UtilService.Arredonda(descontos - atual + corrigido, 2),
                    ._TotalVencimentoAtual = VencimentosService.Numero(r("TotalReceber")), ._TotalVencimentoCorrigido = UtilService.Arredonda(VencimentosService.Numero(r("TotalAbonos")) - (descontos - atual + corrigido), 2),
                    ._ValorSepa = UtilService.Arredonda(VencimentosService.Numero(r("TotalAbonos")) - (descontos - atual + corrigido), 2),
                    ._UltimaAlteracaoVencimento = CDate(r("Ultima")), ._JaAplicouCorrecao = Math.Abs(atual - corrigido) < 0.005})
            Next
            Return lista
        End Function

        ''' <summary>True when there are saved November 2024 salaries whose IRS the correction would change.</summary>
        Public Function CheckVencimentosParaIRSRetroSetOut2024() As Boolean
            Return GetVencimentosParaIRSRetroSetOut2024().Exists(Function(x) Not x._JaAplicouCorrecao)
        End Function

        ''' <summary>
        ''' The month's saved salaries with a travel-support allowance (rubrics whose name has
        ''' "Desloca"), as a table for Excel: process, name, funding source and the allowance's value.
        ''' </summary>
        Public Function GetVencimentosComApoioDeslocacao_Recalculo(Ano As Integer, Mes As Integer, Progresso As Object, Gravar As Boolean) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS Processo, p.Nome, v.FonteFinanciamento AS FF, t.Designacao AS Abono, va.Valor FROM Vencimentos v " &
                         "JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN VencimentosAbonos va ON va.FK_Vencimento = v.PK_Vencimento JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = va.FK_Abono " &
                         "WHERE v.Ano = @ano AND v.Mes = @mes AND t.Designacao LIKE '%Desloca%' ORDER BY p.Numproc", SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
        End Function

        ''' <summary>
        ''' Applies the September/October 2024 IRS correction to the listed November 2024 salaries:
        ''' the IRS line takes the corrected withholding, the totals follow, and the salary's log
        ''' records it.
        ''' </summary>
        Public Sub RetificaVencimentos_IRSRetroSetOut2024(Lista As List(Of DTOPessoalCorrIRSSetOut2024), UtilizadorLog As String, Utilizador As String, Progresso As Object)
            Dim n = 0
            If Progresso IsNot Nothing Then Progresso.SetMinMax(0, Lista.Count)
            For Each d In Lista
                n += 1
                If Progresso IsNot Nothing Then Progresso.ReportProgress(n, "", d._Nome)
                SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosDescontos vd JOIN Descontos ds ON ds.PK_Desconto = vd.FK_Desconto SET vd.Valor = @irs WHERE vd.FK_Vencimento = @pk AND ds.Tipo = 5;" &
                      "UPDATE Vencimentos SET TotalDescontos = @descontos, TotalReceber = @receber, DataAlteracao = @agora, NumeroAlteracao = NumeroAlteracao + 1 WHERE PK_Vencimento = @pk;" &
                      "INSERT INTO VencimentosLOG (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, TipoLog, DataLog, Utilizador, DescontosAnterior, DescontosActual, ReceberAnterior, ReceberActual) " &
                      "SELECT FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, 'CORRECAO IRS SETEMBRO/OUTUBRO 2024', @agora, @user, @descAnt, @descontos, @recAnt, @receber FROM Vencimentos WHERE PK_Vencimento = @pk",
                      SQL.Parameter("irs", d._DescontoIRSCorrigido), SQL.Parameter("pk", d._PKVencimento), SQL.Parameter("descontos", d._TotalDescontosCorrigido),
                      SQL.Parameter("receber", d._TotalVencimentoCorrigido), SQL.Parameter("descAnt", d._TotalDescontosAtual), SQL.Parameter("recAnt", d._TotalVencimentoAtual),
                      SQL.Parameter("agora", Date.Now), SQL.Parameter("user", UtilizadorLog))
            Next
        End Sub

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosFolhas

        ''' <summary>
        ''' The month's payroll sheet of a funding source from its saved salaries: gross, deductions and net, and the deductions by type
        ''' (key -1: all the staff's deductions); the saved sheet's number and payment date when there is one. No salaries, no sheet.
        ''' Each saved sheet computed from the salaries (not added by hand, not the employer's) gets the same under its key, from the salaries of its contract type.
        ''' </summary>
        Public Function CalculaFolhasVencimentosDescontos(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, EscolaContinente As Boolean, SoTotais As Boolean,
                                                          TratarNumDiasSSHorIncompletos As Boolean, FolhaVenc As DTOFolhaVencimentos, NIFEscola As String) As List(Of DTOFolhaVencimentosDescontos)
            Dim Lista As New List(Of DTOFolhaVencimentosDescontos)
            Dim Folhas = {New DTOFolhaVencimentosDescricao}.Concat(If(FolhaVenc?.FolhaVenc_Descricao, New List(Of DTOFolhaVencimentosDescricao)).Where(Function(x) x.PK_FolhaVencDescricao <> 0 AndAlso
                Not (x._RegistoManual OrElse x.EntidadePatronal_SS OrElse x.EntidadePatronal_CGA OrElse x.EntidadePatronal_ADSE)))
            For Each Folha In Folhas
                Dim ps = {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("vi", Folha.FK_Vinculo)}
                Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*), SUM(TotalAbonos), SUM(TotalDescontos), SUM(TotalReceber) FROM Vencimentos v WHERE FK_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff" & PorVinculo, ps).Rows(0)
                If VencimentosService.Inteiro(t(0)) = 0 Then Continue For
                Dim F As New DTOFolhaVencimentosDescontos With {.FK_FolhaVencDescricao = -1, .Descricao_Folha = "Folha de Vencimentos FF " & FF,
                    .Valor_Iliquido = VencimentosService.Numero(t(1)), .Total_Descontos = VencimentosService.Numero(t(2)), .Valor_Liquido = VencimentosService.Numero(t(3))}
                If Folha.PK_FolhaVencDescricao <> 0 Then
                    F.FK_FolhaVencDescricao = Folha.PK_FolhaVencDescricao : F.Descricao_Folha = Folha.Descricao_Folha : F.FK_Vinculo = Folha.FK_Vinculo
                    F.Numero_Folha = Folha.Numero_Folha : F.Data_Pagamento = Folha.Data_Pagamento
                Else
                    Dim fv = SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroFolha, DataPagamento FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff ORDER BY PK_FolhaVencimentos LIMIT 1", ps)
                    If fv.Rows.Count > 0 Then
                        F.Numero_Folha = VencimentosService.Inteiro(fv.Rows(0)(0))
                        If Not IsDBNull(fv.Rows(0)(1)) Then F.Data_Pagamento = CDate(fv.Rows(0)(1)).ToShortDateString
                    End If
                End If
                For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT d.PK_Desconto, d.Desconto, d.Descricao, d.Tipo, SUM(vd.Valor) FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                        "JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND v.FonteFinanciamento = @ff" & PorVinculo & " GROUP BY d.PK_Desconto, d.Desconto, d.Descricao, d.Tipo ORDER BY d.Desconto", ps).Rows
                    F.Descontos_Folha.Add(New DTODescontos With {.PK_Desconto = CInt(r(0)), .Abreviatura = VencimentosService.Texto(r(1)), .Desconto = VencimentosService.Texto(r(2)),
                        .TipoDesconto = VencimentosService.Inteiro(r(3)), .Valor_Descontar = VencimentosService.Numero(r(4))})
                Next
                Lista.Add(F)
            Next
            Return Lista
        End Function

        ''' <summary>The salaries of the sheet's contract type (@vi; -1: every type).</summary>
        Private Const PorVinculo As String = " AND (@vi = -1 OR COALESCE(v.FK_Vinculo, 0) = @vi)"

    End Class

End Namespace

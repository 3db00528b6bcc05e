Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>The school years "A/A+1" of the civil years the program has (VencimentosAnosCivis) that no civil year carries; key: A.</summary>
        Public Function GetAnosLetivosEmFalta(IDEscola As Integer) As Dictionary(Of Integer, String)
            Dim anos = SQL.Q(SQL.BdItem.Pessoal, "SELECT AnoCivil, AnoLectivo FROM VencimentosAnosCivis ORDER BY AnoCivil").Rows.Cast(Of DataRow)().ToList()
            Dim existentes = anos.Select(Function(r) CStr(r("AnoLectivo"))).ToList()
            Dim falta As New Dictionary(Of Integer, String)
            For Each r In anos
                Dim a = CInt(r("AnoCivil")), texto = a & "/" & (a + 1)
                If Not existentes.Contains(texto) Then falta.Add(a, texto)
            Next
            Return falta
        End Function

        ''' <summary>Gives civil year Ano the school year Texto ("A/A+1"), creating the civil year when it is missing.</summary>
        Public Sub CreateAnoLetivoEmFalta(Ano As Integer, Texto As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAnosCivis (AnoCivil, AnoActivo, AnoLectivo, AnoLectivoActivo) VALUES (@a, 0, @l, 0) ON DUPLICATE KEY UPDATE AnoLectivo = @l",
                  SQL.Parameter("a", Ano), SQL.Parameter("l", Texto))
        End Sub

        ''' <summary>Gives each person's step (PessoalEscaloes) the índice and name of the pay-table step it points at (Escaloes) where they differ; returns how many changed.</summary>
        Public Function CorrigeEscaloesComIndicesErrados(IDEscola As Integer, LogUtilizadorIP As String) As Integer
            Return SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalEscaloes pe JOIN Escaloes e ON e.Pk_Escalao = pe.FK_Escalao SET pe.Indice = e.Indice, pe.Escalao = e.Escalao " &
                         "WHERE e.Indice IS NOT NULL AND NOT (pe.Indice <=> e.Indice AND pe.Escalao <=> e.Escalao)")
        End Function

        ''' <summary>Gives the school's deduction slips numbered Antiga the number Nova; returns how many changed.</summary>
        Public Function AlteraNumeroGuia(IDEscola As Integer, Antiga As Integer, Nova As Integer, LogUtilizadorIP As String) As Integer
            Return SQL.X(SQL.BdItem.Pessoal, "UPDATE GuiasDescontoVencimento SET NumeroGuia = @nova WHERE Fk_Escola = @escola AND NumeroGuia = @antiga",
                         SQL.Parameter("nova", Nova), SQL.Parameter("escola", IDEscola), SQL.Parameter("antiga", Antiga))
        End Function

        ''' <summary>The additional months (above 12) that have salaries of the school, latest first.</summary>
        Public Function GetMesesAdicionaisRecalculoIRS(IDEscola As Integer) As List(Of DTOMesAdicionalDisponivel)
            Dim u As New UtilVencimentosService
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Ano, Mes FROM Vencimentos WHERE FK_Escola = @escola AND Mes > 12 ORDER BY Ano DESC, Mes DESC", SQL.Parameter("escola", IDEscola)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTOMesAdicionalDisponivel With {.Ano = CInt(r("Ano")), .Mes = CInt(r("Mes")), .Descricao = u.DaNomeMesVencimento(CInt(r("Mes")), False, False) & " (" & CInt(r("Mes")) & ") " & CInt(r("Ano"))}).ToList()
        End Function

        ''' <summary>
        ''' The IRS of the salaries of the chosen additional months as saved and as the IRS tables give it now, for those where they differ.
        ''' With Grava, the salaries in LPKVencimentos get the new IRS and totals, and the months' payroll sheets their totals again; Item2 holds the errors.
        ''' </summary>
        Public Function RecalculaIRSMesesAdicionais(IDEscola As Integer, Meses As List(Of DTOMesAdicionalDisponivel), LPKVencimentos As List(Of Integer), Grava As Boolean, EscolaContinente As Boolean,
                                                    TratarDiasHorarioIncompleto As Boolean, LogUtilizadorIP As String, NIFEscola As String, pr As ProgressReporter) As Tuple(Of List(Of DTORecalculoIRSMesAdicional), List(Of String))
            Dim lista As New List(Of DTORecalculoIRSMesAdicional), erros As New List(Of String)
            Dim pks As New List(Of Integer)
            For Each m In Meses
                pks.AddRange(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes",
                                   SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", m.Ano), SQL.Parameter("mes", m.Mes)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))))
            Next
            If Grava Then pks = pks.Where(Function(pk) LPKVencimentos.Contains(pk)).ToList()
            For Each pk In pks
                Try
                    Dim r = RecalculaIRS(pk, Grava, "Auxilio Recalculo IRS Mes Adicional", LogUtilizadorIP)
                    If r Is Nothing OrElse (Not Grava AndAlso r.Item2 = r.Item3) Then Continue For
                    Dim df = r.Item1.Vencimentos_DadosFunc
                    lista.Add(New DTORecalculoIRSMesAdicional With {.PK_Vencimento = pk, .Numero_Processo = Processo(df.FK_Pessoal), .Nome = df.Nome_Pessoal,
                              .Fonte_Financiamento = CStr(df.Fonte_Financiamento), .IRS_Atual = r.Item2, .IRS_Recalculado = r.Item3})
                Catch ex As Exception
                    erros.Add("Vencimento " & pk & ": " & ex.Message)
                End Try
            Next
            If Grava Then
                For Each m In Meses
                    RecalculaFolhas(IDEscola, m.Ano, m.Mes)
                Next
            End If
            Return Tuple.Create(lista, erros)
        End Function

        ''' <summary>The salaries of a month that the operation Descricao has not yet corrected (no VencimentosLOG entry of that name for the person).</summary>
        Public Function GetFKVencimentoParaRecalcularVenc(Ano As Integer, Mes As Integer, Descricao As String) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento FROM Vencimentos v WHERE v.Ano = @ano AND v.Mes = @mes AND NOT EXISTS " &
                         "(SELECT 1 FROM VencimentosLOG l WHERE l.FK_Pessoal = v.FK_Pessoal AND l.Ano = v.Ano AND l.Mes = v.Mes AND l.FonteFinanciamento = v.FonteFinanciamento AND l.TipoLog = @op)",
                         SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("op", Descricao)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>
        ''' The IRS of the salaries LPKVencimentos of months MesDe..MesAte recalculated with the year's IRS tables: those whose IRS changes, with
        ''' Nome_Funcionario "name##FF" and Outras_Observacoes "saved IRS##new IRS". With Grava the new IRS and totals are saved and the operation logged as Descricao.
        ''' </summary>
        Public Function RecalculaIRS_NovasTabelasIRS(IDEscola As Integer, Ano As Integer, MesDe As Integer, MesAte As Integer, LPKVencimentos As List(Of Integer), Grava As Boolean,
                                                     Utilizador As String, Descricao As String, pr As ProgressReporter, NIFEscola As String) As List(Of DTOValidadorDadosFunc)
            Dim lista As New List(Of DTOValidadorDadosFunc)
            For Each pk In LPKVencimentos
                Dim r = RecalculaIRS(pk, Grava, Descricao, Utilizador)
                If r Is Nothing Then Continue For
                Dim df = r.Item1.Vencimentos_DadosFunc
                If df.Ano_Vencimento <> Ano OrElse df.Mes_Vencimento < MesDe OrElse df.Mes_Vencimento > MesAte OrElse (Not Grava AndAlso r.Item2 = r.Item3) Then Continue For
                lista.Add(New DTOValidadorDadosFunc With {.PK_Vencimento = pk, .PK_Pessoal = df.FK_Pessoal, .Numero_Processo = Processo(df.FK_Pessoal),
                          .Nome_Funcionario = df.Nome_Pessoal & "##" & df.Fonte_Financiamento, .Valor_Abonos = df.Total_Abonos, .Valor_Descontos = df.Total_Descontos,
                          .Valor_Receber = df.Total_Receber, .Outras_Observacoes = r.Item2 & "##" & r.Item3})
            Next
            Return lista
        End Function

        ''' <summary>
        ''' A person's IRS of the year (2012): per the saved salaries, the taxable pay the IRS deduction recorded (Rendimentos_Ano), the IRS withheld
        ''' (Retencao_Ano) and the taxable pay recomputed from the allowances, all but the meal allowance (AnosAnteriores_Valor).
        ''' </summary>
        Public Function RecalculaTributavelIRS2012(FK_Pessoal As Integer, IDEscola As Integer, Ano As Integer, NIFEscola As String) As List(Of DTOLinhaFicheiroIRS)
            Dim vs As New VencimentosService
            Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome, Numproc, NumContribuinte FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            If p.Rows.Count = 0 Then Return New List(Of DTOLinhaFicheiroIRS)
            Dim linha As New DTOLinhaFicheiroIRS With {.FK_Pessoal = FK_Pessoal, .Nome_Funcionario = CStr(If(IsDBNull(p.Rows(0)("Nome")), "", p.Rows(0)("Nome"))),
                .Numero_Processo = If(IsDBNull(p.Rows(0)("Numproc")), 0, CInt(p.Rows(0)("Numproc"))), .NIF_Funcionario = CStr(If(IsDBNull(p.Rows(0)("NumContribuinte")), "", p.Rows(0)("NumContribuinte"))), .Tipo_Rendimento = "A"}
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @pk AND Ano = @ano", SQL.Parameter("pk", FK_Pessoal), SQL.Parameter("ano", Ano)).Rows
                Dim v = vs.LeVencimentoGravado(CInt(r(0)))
                For Each d In v.Vencimentos_Descontos.Where(Function(x) x.Tipo_Desconto = VencimentosService.TipoDescontoIRS)
                    linha.Rendimentos_Ano += d._ValorIncidenciaDesconto
                    linha.Retencao_Ano += d.Valor_Desconto
                Next
                linha.AnosAnteriores_Valor += v.Vencimentos_Abonos.Where(Function(a) a.Tipo_Abono <> VencimentoDTO.TipoAbono.Subsidio_Refeicao).Sum(Function(a) a.Valor_Abono)
            Next
            linha.Rendimentos_Ano = UtilService.Arredonda(linha.Rendimentos_Ano, 2)
            linha.Retencao_Ano = UtilService.Arredonda(linha.Retencao_Ano, 2)
            linha.AnosAnteriores_Valor = UtilService.Arredonda(linha.AnosAnteriores_Valor, 2)
            Return New List(Of DTOLinhaFicheiroIRS) From {linha}
        End Function

        ''' <summary>
        ''' The salaries of the chosen additional months of the year not yet in activity 519 get it, and the months' payroll sheets their totals again.
        ''' Nothing changes when a month has no salaries or is paid already (sheet or funds request with a payment date): those are reported back.
        ''' </summary>
        Public Function AplicaAtividade519(IDEscola As Integer, Ano As Integer, Meses As List(Of Integer), EscolaContinente As Boolean, TratarDiasHorarioIncompleto As Boolean,
                                           LogUtilizadorIP As String, NIFEscola As String) As List(Of String)
            Dim erros As New List(Of String)
            Dim u As New UtilVencimentosService, folhas As New UtilVencimentosFolhas
            Dim p = Function(m As Integer) {SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", m)}
            For Each m In Meses
                Dim nome = u.DaNomeMesVencimento(m, False, False) & " (" & m & ")"
                Dim ffs = SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT FonteFinanciamento FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes", p(m)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
                If ffs.Count = 0 Then erros.Add(nome & ": não tem vencimentos de " & Ano) : Continue For
                If ffs.Any(Function(ff) folhas.CheckFolhasVencimentosJaTemPagamento(IDEscola, Ano, m, ff)) OrElse New RequisicaoFundosService().CheckRequisicaoFundosJaTemDataPagamento(IDEscola, Ano, m) Then
                    erros.Add(nome & ": já tem data de pagamento")
                End If
            Next
            If erros.Count > 0 Then Return erros
            For Each m In Meses
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET Actividade = 519 WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes AND Actividade <> 519", p(m))
                RecalculaFolhas(IDEscola, Ano, m)
            Next
            Return erros
        End Function

        ''' <summary>
        ''' The allowances of the month's salaries whose reduced value differs from the value before the reduction less the year's
        ''' salary-reduction rate (on the salary's pay before the reduction): Nome_Funcionario "name##FF", Outras_Observacoes
        ''' "code » allowance", Valor_Receber the difference owed.
        ''' </summary>
        Public Function GetVencimentosDiferencaTaxaReducaoJan2015(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOValidadorDadosFunc)
            Dim vs As New VencimentosService
            Dim lista As New List(Of DTOValidadorDadosFunc)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes",
                                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)).Rows
                Dim v = vs.LeVencimentoGravado(CInt(r(0)))
                Dim df = v.Vencimentos_DadosFunc
                Dim antes = v.Vencimentos_Abonos.Where(Function(a) a.Valor_AntesReducaoSalarial > 0).ToList()
                Dim taxa = VencimentosService.TaxaReducao(antes.Sum(Function(a) a.Valor_AntesReducaoSalarial), Ano)
                For Each a In antes
                    Dim dif = UtilService.Arredonda(a.Valor_AntesReducaoSalarial * (1 - taxa) - a.Valor_Abono, 2)
                    If dif = 0 Then Continue For
                    lista.Add(New DTOValidadorDadosFunc With {.PK_Vencimento = df.PK_Vencimento, .PK_Pessoal = df.FK_Pessoal, .Numero_Processo = Processo(df.FK_Pessoal),
                              .Nome_Funcionario = df.Nome_Pessoal & "##" & df.Fonte_Financiamento, .Outras_Observacoes = a.Codigo_Abono & " » " & a.Nome_Abono, .Valor_Receber = dif})
                Next
            Next
            Return lista
        End Function

        ''' <summary>The salary's IRS recalculated with the year's tables and saved with its totals, logged as the November 2013 fix.</summary>
        Public Sub CorrigeVencimentoAuxilioRecalculaIRSNOV2013(Vencimento As DTOVencimento)
            RecalculaDesconto(Vencimento.Vencimentos_DadosFunc.PK_Vencimento, VencimentosService.TipoDescontoIRS, True, "Auxilio Recalculo IRS NOVEMBRO 2013", "")
        End Sub

        ''' <summary>The staff with a CGA deduction and no employer's CGA rate get the rate of the CGA deduction (Descontos.TaxaEntidade).</summary>
        Public Sub SetTaxaEntidadeCGA(LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal p SET p.DescontoEntidade_CGA = (SELECT MAX(d.TaxaEntidade) FROM Descontos d WHERE d.Tipo = @cga) " &
                  "WHERE COALESCE(p.DescontoEntidade_CGA, 0) = 0 AND EXISTS (SELECT 1 FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto WHERE pd.IDFuncionario = p.PK_Pessoal AND d.Tipo = @cga)",
                  SQL.Parameter("cga", VencimentosService.TipoDescontoCGA))
        End Sub

        ''' <summary>The January 2015 salaries' ADSE deductions lose the employer's part.</summary>
        Public Sub DeleteEntidadePatronalADSEVencimentosJaneiro2015(LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosDescontos vd JOIN Vencimentos v ON v.PK_Vencimento = vd.FK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                  "SET vd.ValorEntidade = 0 WHERE v.Ano = 2015 AND v.Mes = 1 AND d.Tipo IN (@a, @a2)",
                  SQL.Parameter("a", VencimentosService.TipoDescontoADSE), SQL.Parameter("a2", VencimentosService.TipoDescontoADSE2))
        End Sub

        ''' <summary>The non-teacher with that process number loses the recruitment group a teacher has.</summary>
        Public Sub DeleteGrupoNaoDocentes(Processo As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET FK_CodigoGrupo = NULL WHERE Numproc = @n AND COALESCE(Docente, '') <> 'S'", SQL.Parameter("n", Processo))
        End Sub

        ''' <summary>The teachers' posts (PessoalCargos) get the civil year that carries their school year (VencimentosAnosCivis) where they have another; returns how many changed.</summary>
        Public Function UpdateAnosCivisCargosDocentes(LogUtilizadorIP As String) As Integer
            Return SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalCargos c JOIN VencimentosAnosCivis a ON a.AnoLectivo = c.Ano_Lectivo SET c.Ano_Civil = a.AnoCivil WHERE NOT (c.Ano_Civil <=> a.AnoCivil)")
        End Function

        ''' <summary>A saved salary, its IRS as saved and as the IRS tables give it now; with Grava the new value and totals are saved and Operacao logged.</summary>
        Private Function RecalculaIRS(PKVencimento As Integer, Grava As Boolean, Operacao As String, LogUtilizadorIP As String) As Tuple(Of DTOVencimento, Double, Double)
            Return RecalculaDesconto(PKVencimento, VencimentosService.TipoDescontoIRS, Grava, Operacao, LogUtilizadorIP)
        End Function

        ''' <summary>
        ''' A saved salary, its deduction of the given type (IRS or CGA) as saved and as the payroll computes it now; Nothing when it has none.
        ''' With Grava the new value and totals are saved and Operacao logged.
        ''' </summary>
        Friend Shared Function RecalculaDesconto(PKVencimento As Integer, Tipo As Integer, Grava As Boolean, Operacao As String, LogUtilizadorIP As String) As Tuple(Of DTOVencimento, Double, Double)
            Dim vs As New VencimentosService
            Dim v = vs.LeVencimentoGravado(PKVencimento)
            If v Is Nothing Then Return Nothing
            Dim df = v.Vencimentos_DadosFunc
            Dim d = v.Vencimentos_Descontos.FirstOrDefault(Function(x) x.Tipo_Desconto = Tipo)
            If d Is Nothing Then Return Nothing
            Dim atual As Double = UtilService.Arredonda(d.Valor_Desconto, 2)
            Dim n = If(Tipo = VencimentosService.TipoDescontoCGA,
                       vs.CalculaDesconto_CGA(0, df.FK_Pessoal, df.Ano_Vencimento, df.Mes_Vencimento, PKVencimento, v.Vencimentos_Abonos, v, False),
                       vs.CalculaDesconto_IRS(PKVencimento, 0, df.FK_Pessoal, df.Ano_Vencimento, df.Mes_Vencimento, df.Vencimentos_Base, df.Vencimento_Horario, v.Vencimentos_Abonos,
                                              v.Vencimento_RubricaPrincipal, v.Vencimento_SFN, v.Vencimento_CessacaoFunc, Nothing, v.Vencimento_SubRefeicao, 0, v))
            Dim novo As Double = UtilService.Arredonda(n.Valor_Desconto, 2)
            If Grava Then
                d.Valor_Desconto = novo : d.TaxaIRS_Vencimento = n.TaxaIRS_Vencimento : d._ValorIncidenciaDesconto = n._ValorIncidenciaDesconto
                d.DTO_DescIRS = n.DTO_DescIRS : d.DTO_DescCGA = n.DTO_DescCGA
                VencimentosService.ActualizaTotais(v)
                vs.GravaVencimento(v, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Escola FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento)).Rows(0)(0)),
                                   df.Ano_Vencimento, df.Mes_Vencimento, df.Fonte_Financiamento, df.Actividade_Vencimentos, "", LogUtilizadorIP)
                vs.GravaVencimento_OperacoesExtra(PKVencimento, df.FK_Pessoal, df.Ano_Vencimento, df.Mes_Vencimento, df.Fonte_Financiamento, Operacao, LogUtilizadorIP)
            End If
            Return Tuple.Create(v, atual, novo)
        End Function

        ''' <summary>The month's payroll sheets get the totals of their salaries again.</summary>
        Private Shared Sub RecalculaFolhas(IDEscola As Integer, Ano As Integer, Mes As Integer)
            Dim soma = Function(campo As String) "(SELECT COALESCE(SUM(v." & campo & "), 0) FROM Vencimentos v WHERE v.FK_Escola = f.Fk_Escola AND v.Ano = f.Ano AND v.Mes = f.Mes AND v.FonteFinanciamento = f.FonteFinanciamento)"
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos f SET ValorIliquido = " & soma("TotalAbonos") & ", TotalDescontos = " & soma("TotalDescontos") & ", ValorLiquido = " & soma("TotalReceber") &
                  " WHERE f.Fk_Escola = @escola AND f.Ano = @ano AND f.Mes = @mes", SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
        End Sub

        Friend Shared Function Processo(FK_Pessoal As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Numproc FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), 0, CInt(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>The person's saved salaries of the given months of a year.</summary>
        Public Function GetVencimentosFuncionario(FK_Pessoal As Integer, Ano As Integer, Meses As List(Of Integer)) As List(Of DTOVencimento)
            Dim vs As New VencimentosService
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento, Mes FROM Vencimentos WHERE FK_Pessoal = @pessoa AND Ano = @ano ORDER BY Mes, PK_Vencimento",
                         SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano)).Rows.Cast(Of DataRow)() _
                .Where(Function(r) Meses.Contains(CInt(r("Mes")))).Select(Function(r) vs.LeVencimentoGravado(CInt(r("PK_Vencimento")))).ToList()
        End Function

        ''' <summary>
        ''' The refund of the salary-reduction rate a September 2014 salary had: per allowance group
        ''' (base pay, sick leave, holiday/Christmas subsidies, supplements, bonuses) its value and
        ''' the part the rate took. Nothing when the salary had no rate.
        ''' </summary>
        Public Function GetVencimentoSetembro2014_Retroativos(IDEscola As Integer, FK_Pessoal As Integer, Numproc As Integer, Venc As DTOVencimento, Ano As Integer, Mes As Integer) As DTOPessoalAuxiliosVencimentoSet2014
            If Venc Is Nothing OrElse Venc.Vencimentos_DadosFunc.Taxa_ReducaoSalarial = 0 Then Return Nothing
            Dim soma = Function(tipos As Integer(), antes As Boolean) UtilService.Arredonda(Venc.Vencimentos_Abonos.Where(Function(a) tipos.Contains(a.Tipo_Abono)).Sum(Function(a) If(antes, a.Valor_AntesReducaoSalarial - a.Valor_Abono, a.Valor_Abono)), 2)
            Dim T = VencimentoDTO.TipoAbono.Diversos, D = VencimentoDTO.TipoAbono.assistencia_a_filhos, S = VencimentoDTO.TipoAbono.Suplementos, G = VencimentoDTO.TipoAbono.Gratificacoes
            Dim SFN = {CInt(VencimentoDTO.TipoAbono.ColaboradorTerceiros), CInt(VencimentoDTO.TipoAbono.Apoio_Exterior)}
            Return New DTOPessoalAuxiliosVencimentoSet2014 With {._FKPessoal = FK_Pessoal, ._NumeroProcesso = Numproc, ._Nome = Venc.Vencimentos_DadosFunc.Nome_Pessoal,
                ._FF = Venc.Vencimentos_DadosFunc.Fonte_Financiamento, ._TotalVencimento = soma({T}, False), ._TotalVencimentoRetroativo = soma({T}, True),
                ._TotalDoenca = soma({D}, False), ._TotalDoencaRetroativo = soma({D}, True), ._TotalSFN = soma(SFN, False), ._TotalSFNRetroativo = soma(SFN, True),
                ._TotalSuplementos = soma({S}, False), ._TotalSuplementosRetroativo = soma({S}, True), ._TotalGratificacao = soma({G}, False), ._TotalGratificacaoRetroativo = soma({G}, True)}
        End Function

        ''' <summary>The September 2014 refunds of every person whose salary of that month (or its additional month 29) had the rate.</summary>
        Public Function GetVencimentosParaRetroativosSetembro2014() As List(Of DTOPessoalAuxiliosVencimentoSet2014)
            Dim lista As New List(Of DTOPessoalAuxiliosVencimentoSet2014)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT v.FK_Pessoal, p.Numproc FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.Ano = 2014 AND v.Mes IN (9, 29) AND v.TaxaReducaoSalarial <> 0", SQL.EmptyParam).Rows
                For Each v In GetVencimentosFuncionario(CInt(r(0)), 2014, New List(Of Integer) From {9, 29})
                    Dim d = GetVencimentoSetembro2014_Retroativos(1, CInt(r(0)), VencimentosService.Inteiro(r(1)), v, 2014, 9)
                    If d IsNot Nothing Then lista.Add(d)
                Next
            Next
            Return lista
        End Function

        ''' <summary>
        ''' The IRS of the person's January-October 2013 salaries on a funding source recomputed by
        ''' the year's tables on each month's taxable pay (the November 2013 correction): one line per
        ''' month with the IRS withheld and the IRS due.
        ''' </summary>
        Public Sub CalculaDiferencasIRSNovembro2013(FK_Pessoal As Integer, Docente As Boolean, FF As Integer, IDEscola As Integer,
                                                     Detalhes As List(Of DTOVencimentoDescontoIRSRetroDetail), DetalhesSuplementar As List(Of DTOVencimentoDescIRSRetroSuplDetail))
            Dim util As New UtilVencimentosService
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.Mes, vd.Valor, vd.Incidencia FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto " &
                                           "WHERE v.FK_Pessoal = @pessoa AND v.FK_Escola = @escola AND v.FonteFinanciamento = @ff AND v.Ano = 2013 AND v.Mes BETWEEN 1 AND 10 AND d.Tipo = 5 ORDER BY v.Mes",
                                           SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("escola", IDEscola), SQL.Parameter("ff", FF)).Rows
                Dim mes = CInt(r("Mes"))
                Detalhes.Add(New DTOVencimentoDescontoIRSRetroDetail With {._Mes = mes, ._NomeMes = util.DaNomeMesVencimento(mes, False, False), ._FF = FF,
                    ._ValorIRSInicial = VencimentosService.Numero(r("Valor")), ._ValorIRSFinal = TabelasIRSService.RetencaoDaPessoa(FK_Pessoal, 2013, VencimentosService.Numero(r("Incidencia"))).Valor_Desconto})
            Next
        End Sub

        Private Const OperacaoRetroativoSetembro2014 As String = "APLICOU RETROATIVO TAXA REDUCAO SETEMBRO 2014"

        ''' <summary>True when the September 2014 refund was already applied to the saved salary (its log has the operation).</summary>
        Public Function CheckJaAplicouRetroativosTaxaReducaoSetembro2014(PKVencimento As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM VencimentosLOG l JOIN Vencimentos v ON v.FK_Pessoal = l.FK_Pessoal AND v.Ano = l.Ano AND v.Mes = l.Mes AND v.FonteFinanciamento = l.FonteFinanciamento " &
                                "WHERE v.PK_Vencimento = @pk AND l.TipoLog = @op", SQL.Parameter("pk", PKVencimento), SQL.Parameter("op", OperacaoRetroativoSetembro2014)).Rows(0)(0)) > 0
        End Function

        ''' <summary>True when the September 2014 refund was already applied to one of the person's salaries.</summary>
        Public Function CheckJaAplicouRetroativosTaxaReducaoSetembro2014PorPessoal(FK_Pessoal As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM VencimentosLOG WHERE FK_Pessoal = @pessoa AND TipoLog = @op",
                                SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("op", OperacaoRetroativoSetembro2014)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace

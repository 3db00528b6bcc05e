Imports InovarMais.Core
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>Multi-currency schools: a month's exchange rate (VencimentosTaxaCambio) and the part of a salary paid in the other currency.</summary>
    Partial Public Class VencimentoMultiMoedaService

        ''' <summary>The school's exchange rate of the month (the latest month set up to it); 0 when none is set.</summary>
        Public Function GetTaxaCambioMultiMoeda(IDEscola As Integer, Ano As Integer, Mes As Integer) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Taxa FROM VencimentosTaxaCambio WHERE Fk_Escola = @escola AND (Ano < @ano OR (Ano = @ano AND Mes <= @mes)) ORDER BY Ano DESC, Mes DESC LIMIT 1",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>True when the person's record has the deduction paid in the other currency (PessoalDescontos._RecebeMultiMoeda).</summary>
        Public Function CheckDescontoFuncionarioMultiM(FK_Pessoal As Integer, FK_Desconto As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM PessoalDescontos WHERE IDFuncionario = @pessoa AND FK_Desconto = @desc AND _RecebeMultiMoeda = 1",
                           SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("desc", FK_Desconto))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

        ''' <summary>A saved salary's net pay in euros and in the other currency at the month's exchange rate.</summary>
        Public Function GetValoresReceberDoVencimento(PKVencimento As Integer, FK_Pessoal As Integer) As Tuple(Of Double, Double)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_Escola, Ano, Mes, TotalReceber FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento))
            If dt.Rows.Count = 0 Then Return Tuple.Create(0.0, 0.0)
            Dim r = dt.Rows(0)
            Dim receber = VencimentosService.Numero(r("TotalReceber"))
            Return Tuple.Create(receber, UtilService.Arredonda(receber * GetTaxaCambioMultiMoeda(CInt(r("FK_Escola")), CInt(r("Ano")), CInt(r("Mes"))), 0))
        End Function

        ''' <summary>
        ''' A multi-currency month: the exchange rate set for it and, for each saved salary, the base
        ''' pay, subsidies, allowances, deductions and net pay in euros and at that rate in the other
        ''' currency (rounded to whole units).
        ''' </summary>
        Public Function GetVencimentoMultiMoeda(IDEscola As Integer, Ano As Integer, Mes As Integer, ComLinhas As Boolean, SiglaMoeda As String, DescricaoMoeda As String, SaoTomePrincipe As Boolean) As DALDTOsPESSOAL.DTOMultiMoeda
            Dim taxa = GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes)
            Dim dto As New DALDTOsPESSOAL.DTOMultiMoeda With {._TaxaCambio = taxa}
            If Not ComLinhas Then Return dto
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.*, p.Numproc, p.Nome, p.Docente, COALESCE((SELECT SUM(va.Valor) FROM VencimentosAbonos va JOIN TabelaRubrica t ON t.Pk_TabelaRubrica = va.FK_Abono " &
                                           "WHERE va.FK_Vencimento = v.PK_Vencimento AND t.TipoAbono IN (3, 34)), 0) AS SFN FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                                           "WHERE v.FK_Escola = @escola AND v.Ano = @ano AND v.Mes = @mes ORDER BY p.Numproc", SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)).Rows
                Dim base = VencimentosService.Numero(r("VencimentoHorario")), sfn = VencimentosService.Numero(r("SFN")), receber = VencimentosService.Numero(r("TotalReceber"))
                dto._LinhasVencimento.Add(New DALDTOsPESSOAL.DTOMultiMoedaLinha With {._PKMultiMoedaVecimentoLinha = CInt(r("PK_Vencimento")), ._Processo = VencimentosService.Inteiro(r("Numproc")),
                    ._NomeFuncionario = VencimentosService.Texto(r("Nome")), ._Docente = VencimentosService.EDocente(r("Docente")), ._SiglaMoeda = SiglaMoeda,
                    ._VencimentoBase = base, ._VencimentoBaseAtual = base, ._ValorVencBaseEuro = base, ._ValorVencimentoEuro = receber,
                    ._ValorVencimentoOutraMoeda = UtilService.Arredonda(receber * taxa, 0), ._ValorSFNEuro = sfn, ._ValorSFNOutraMoeda = UtilService.Arredonda(sfn * taxa, 0),
                    ._ValorAbonoOutraMoeda = UtilService.Arredonda(VencimentosService.Numero(r("TotalAbonos")) * taxa, 0),
                    ._ValorDescontoOutraMoeda = UtilService.Arredonda(VencimentosService.Numero(r("TotalDescontos")) * taxa, 0), ._ValorReferencia = receber, ._ValorReferenciaSFN = sfn})
            Next
            Return AplicaGravado(dto, IDEscola, Ano, Mes)
        End Function

        ''' <summary>Whether each listed staff member receives the meal allowance in the other currency, and how much (Pessoal._RecebeMultiMoeda/_ValorMultiMoeda).</summary>
        Public Function GetPessoalConfigSubRefeicaoMultiMoeda(Lpks As List(Of Integer)) As List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)
            If Lpks Is Nothing OrElse Lpks.Count = 0 Then Return New List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente, _RecebeMultiMoeda, _ValorMultiMoeda FROM Pessoal WHERE FIND_IN_SET(PK_Pessoal, @pks) ORDER BY Nome",
                         SQL.Parameter("pks", String.Join(",", Lpks))).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda With {._PKPessoal = CInt(r(0)), ._NumeroProcesso = VencimentosService.Inteiro(r(1)), ._Nome = VencimentosService.Texto(r(2)),
                    ._Docente = VencimentosService.EDocente(r(3)), ._RecebeMultiMoeda = VencimentosService.Inteiro(r(4)) <> 0, ._ValorMultiMoeda = VencimentosService.Numero(r(5))}).ToList()
        End Function

        Public Sub UpdateConfigSubRefeicaoMultiMoeda(Lista As List(Of DALDTOsPESSOAL.DTOPessoalSubRefMultiMoeda), LogUtilizadorIP As String)
            For Each p In Lista
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET _RecebeMultiMoeda = @r, _ValorMultiMoeda = @v WHERE PK_Pessoal = @pk",
                      SQL.Parameter("r", p._RecebeMultiMoeda), SQL.Parameter("v", p._ValorMultiMoeda), SQL.Parameter("pk", p._PKPessoal))
            Next
        End Sub

    End Class

End Namespace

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

        ''' <summary>True when the person's record has the deduction paid in the other currency (PessoalDescontos.RecebeMultiMoeda).</summary>
        Public Function CheckDescontoFuncionarioMultiM(FK_Pessoal As Integer, FK_Desconto As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM PessoalDescontos WHERE FK_Pessoal = @pessoa AND FK_Desconto = @desc AND RecebeMultiMoeda = 1",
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

    End Class

End Namespace

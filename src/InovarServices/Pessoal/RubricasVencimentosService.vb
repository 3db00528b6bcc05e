Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class RubricasVencimentosService

        ''' <summary>The allowance rubrics the salary-reduction rate applies to (TabelaRubrica.AplicaTaxaReducao), by key.</summary>
        Public Function GetListaRubricasAplicarTaxaReducao(IDEscola As Integer) As List(Of Integer)
            ' The query has no filter other than the AplicaTaxaReducao flag, so the result is the
            ' same for any school. It returns the rubric keys in ascending order, converted with
            ' CInt. When no rubric carries the flag, the list is empty.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE AplicaTaxaReducao = 1 ORDER BY Pk_TabelaRubrica", SQL.EmptyParam) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>Saves a rubric's abbreviation, the deductions its pay bears and its other classifications (TabelaRubrica).</summary>
        Public Sub ActualizaDadosRubricasDescontaDesconto(R As DALDTOs.DTORubricasDescontos, LogUtilizadorIP As String)
            ' FK_Rubrica supplies the key of the TabelaRubrica row. All thirteen classification
            ' and deduction columns are overwritten together. Any DTO field left at its default
            ' therefore replaces what was stored. A key that matches no row changes nothing and
            ' raises no error.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaRubrica SET Abreviatura = @ab, DescontaADSE = @adse, DescontaCGA = @cga, DescontaIRS = @irs, DescontaSS = @ss, AplicaTaxaReducao = @tx, " &
                  "ClassificacaoEconAlternativa = @ca, NomeRubricaAlternativa = @na, ClassificacaoPOC = @poc, ClassificacaoOrgaosGestao = @og, ClassificacaoPOCOrgaosGestao = @pocog, " &
                  "DescontaIRT = @irt, DescontaINSS = @inss WHERE Pk_TabelaRubrica = @pk",
                  SQL.Parameter("ab", R.Rubrica_Abreviatura), SQL.Parameter("adse", R.Desconta_ADSE), SQL.Parameter("cga", R.Desconta_CGA), SQL.Parameter("irs", R.Desconta_IRS),
                  SQL.Parameter("ss", R.Desconta_SS), SQL.Parameter("tx", R.Aplica_TaxaReducaoSalarial), SQL.Parameter("ca", R._ClassificacaoEconAlternativa),
                  SQL.Parameter("na", R._NomeRubricaAlternativa), SQL.Parameter("poc", R._ClassificacaoPOC), SQL.Parameter("og", R._ClassificacaoOrgaosGestao),
                  SQL.Parameter("pocog", R._ClassificacaoPOCOrgaosGestao), SQL.Parameter("irt", R._DescontaIRT), SQL.Parameter("inss", R._DescontaINSS), SQL.Parameter("pk", R.FK_Rubrica))
        End Sub

        ''' <summary>Puts the salary-reduction rate on every allowance rubric (True) or takes it off all (False).</summary>
        Public Sub UpdateTaxaReducaoRubricas(Ano As Integer, Aplica As Boolean, LogUtilizadorIP As String)
            ' There is no WHERE clause, so every row of TabelaRubrica gets the same
            ' AplicaTaxaReducao value. GetListaRubricasAplicarTaxaReducao then returns either all
            ' rubric keys or none.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaRubrica SET AplicaTaxaReducao = @a", SQL.Parameter("a", Aplica))
        End Sub

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>Salary helpers for retroactives of a pay-position change and for the months a person's salaries were saved in.</summary>
    Partial Public Class VencimentosServiceNew2

        ''' <summary>
        ''' The rubric of a pay-position change's retroactive: D970 (teaching) or ND1090 (non-teaching)
        ''' for this year's months, D980 or ND1100 for earlier years'.
        ''' </summary>
        Public Function GetIDAbono_AltPosRemun(Docente As Boolean, Vinculo As Integer, Recorrente As Boolean, Ano As Integer, AnosAnteriores As Boolean, Mes As Integer, EstatutoCarreiraDocente As Boolean) As Integer
            Dim codigo = If(Docente, If(AnosAnteriores, "D980", "D970"), If(AnosAnteriores, "ND1100", "ND1090"))
            Return New UtilVencimentosService().DaIDRubricaPeloCodigoInterno(codigo)
        End Function

        ''' <summary>True when the month has both parental-leave days and absences discounted from the base pay, which multi-currency schools pay through the parental leave alone.</summary>
        Public Function CheckParentalidadeDoenca_MultiMoeda(Parentalidade As DTOVencParentalidade, RubricaPrincipal As DTOVencRubricaPrincipal, Extra As Object) As Boolean
            Return Parentalidade IsNot Nothing AndAlso RubricaPrincipal IsNot Nothing AndAlso Parentalidade.Total_Dias > 0 AndAlso RubricaPrincipal.Tabela_TipoFaltas.Count > 0
        End Function

        ''' <summary>The years up to the given one in which the person has saved salaries, latest first.</summary>
        Public Function GetAnosVencimentosProcessados(IDEscola As Integer, FK_Pessoal As Integer, AnoVencimento As Integer) As List(Of Integer)
            Return RetroativosHorasExtraService.GetAnosVencimentosProcessados(IDEscola, FK_Pessoal, AnoVencimento)
        End Function

        ''' <summary>The months of a year in which the person has saved salaries, with their names.</summary>
        Public Function GetMesesVencimentosProcessadosDoAno(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer) As Dictionary(Of Integer, String)
            Return RetroativosHorasExtraService.GetMesesVencimentosProcessadosDoAno(IDEscola, FK_Pessoal, Ano)
        End Function

        ''' <summary>
        ''' The retroactive of a pay-position change for one earlier month: the base pay the month's
        ''' saved salaries paid against the new base pay for the same hours.
        ''' </summary>
        Public Function GetValoresRetroAlteracaoPosRemun_RubricaPrincipal(PK As Integer, IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, Tempo As Object,
                                                                          AnoVencimento As Integer, IndiceAtual As Integer, VencimentoBase As Double, AnosAnteriores As Boolean,
                                                                          MesVencimento As Integer, Manual As Boolean, DescontaSS As Boolean, ValorFixoJaAplicado As Double, Docente As Boolean) As List(Of DTOVencBaseRetroativoAltPosRemun)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(SUM(VencimentoHorario), 0), COALESCE(SUM(HorarioSemanal), 0), MAX(HorarioCompleto), MAX(Indice) FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
            Dim r = dt.Rows(0)
            Dim recebido = VencimentosService.Numero(r(0))
            Dim devido = VencimentosService.CalculaVencimentoHorario(VencimentoBase, VencimentosService.Numero(r(1)), VencimentosService.Numero(r(2)))
            Return New List(Of DTOVencBaseRetroativoAltPosRemun) From {New DTOVencBaseRetroativoAltPosRemun With {
                ._PKVencBaseRetroativoAA = PK, ._AnoRetroativo = Ano, ._MesRetroativo = Mes, ._NomeMesRetroativo = New UtilVencimentosService().DaNomeMesVencimento(Mes, False, False),
                ._IndiceMesRetroativo = VencimentosService.Inteiro(r(3)), ._VencBaseAtual = devido, ._VencRecebidoMesRetroativo = recebido,
                ._ValorRetroativo = UtilService.Arredonda(devido - recebido, 2), ._RegistoManual = Manual}}
        End Function

        ''' <summary>Puts the pay-position change's retroactives of this year's months into the base pay's retroactive total and its IRS difference.</summary>
        Public Sub ApplyRetroativoAltPosRemu_MesesDoAno(RubricaPrincipal As DTOVencRubricaPrincipal, Lista As List(Of DTOVencBaseRetroativoAltPosRemun), FK_Pessoal As Integer, Ano As Integer,
                                                       TipoTaxaIRS As Object, VencimentoHorario As Double, Tributavel As Object, MesVencimento As Integer)
            Dim total = UtilService.Arredonda(Lista.Where(Function(x) Not x._ApagarRegisto).Sum(Function(x) x._ValorRetroativo), 2)
            RubricaPrincipal.Total_Retroactivos = total
            Dim taxa = TabelasIRSService.RetencaoDaPessoa(FK_Pessoal, Ano, VencimentoHorario + total).Taxa
            RubricaPrincipal.Total_DiferencaIRS = UtilService.Arredonda(total * taxa, 2)
        End Sub

    End Class

End Namespace

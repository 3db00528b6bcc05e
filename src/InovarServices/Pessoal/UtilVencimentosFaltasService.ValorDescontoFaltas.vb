Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosFaltasService

        ''' <summary>The base pay left to process: the month's pay (after sick leave) less the absences discounted, plus retroactives.</summary>
        Public Function CalculaValorProcessarVencBaseComFaltasDoenca(Ano As Integer, Mes As Integer, DescontaSS As Boolean, VencimentoHorario As Double, Horario As Integer, ValorMensal As Double,
                                                                     TotalFaltas As Double, TotalRetroactivos As Double, Doenca As DTOVencDoenca, RubricaPrincipal As DTOVencRubricaPrincipal,
                                                                     Abonos As List(Of DTOVencimentoAbono), Arredondar As Boolean) As Double
            Dim v = ValorMensal - TotalFaltas + TotalRetroactivos
            Return If(Arredondar, UtilService.Arredonda(v, 2), v)
        End Function

        ''' <summary>The pay of a run of whole months and days: months at the month's pay, days at a thirtieth of it.</summary>
        Public Function CalculaValorLinhaDescontoDoenca(Vencimento As Double, Meses As Integer, Dias As Integer, Tempos As Double, Horas As Integer) As Double
            Return UtilService.Arredonda(Vencimento * Meses + Vencimento / 30 * Dias, 2)
        End Function

        ''' <summary>Family assistance under DL 10-A/2020: the worker keeps two thirds of the day's pay, so a third of each day is discounted.</summary>
        Public Function GetValorTotalFaltasAssistFamiliar_DL102020(Dias As Integer, VencimentoBase As Double, Ano As Integer) As Double
            Return UtilService.Arredonda(VencimentoBase / 30 * Dias / 3, 2)
        End Function

        ''' <summary>Family assistance under DL 14-D/2021: as under DL 10-A/2020, a third of each day's pay is discounted.</summary>
        Public Function GetValorTotalFaltasAssistFamiliar_DL142021(Dias As Integer, VencimentoBase As Double, Ano As Integer) As Double
            Return UtilService.Arredonda(VencimentoBase / 30 * Dias / 3, 2)
        End Function

        ''' <summary>Extended complementary parental leave: the days are not paid by the employer, so each day's pay is discounted.</summary>
        Public Function GetValorTotalFaltasLicParentalComplAlargada(Dias As Integer, VencimentoBase As Double, Ano As Integer) As Double
            Return UtilService.Arredonda(VencimentoBase / 30 * Dias, 2)
        End Function

    End Class

End Namespace

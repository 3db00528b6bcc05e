Imports InovarMais.Core
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>Salary helpers: the previous month's pay position, a saved salary's month, overtime hourly pay.</summary>
    Partial Public Class UtilVencimentosNew

        ''' <summary>True when the person's saved salary of the month before (a month's additional months count as that month) had another pay position or base pay.</summary>
        Public Function CheckDiferencaIndice_Vencimento_MesAnterior(FK_Pessoal As Integer, Ano As Integer, Mes As Integer, Indice As Integer, VencimentoBase As Double) As Boolean
            Dim normal = UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
            Dim anoAnt = If(normal = 1, Ano - 1, Ano), mesAnt = If(normal = 1, 12, normal - 1)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Indice, VencimentoBase FROM Vencimentos WHERE FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes ORDER BY PK_Vencimento LIMIT 1",
                           SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", anoAnt), SQL.Parameter("mes", mesAnt))
            If dt.Rows.Count = 0 Then Return False
            Return VencimentosService.Inteiro(dt.Rows(0)(0)) <> Indice OrElse Math.Abs(VencimentosService.Numero(dt.Rows(0)(1)) - VencimentoBase) >= 0.005
        End Function

        ''' <summary>The year and month of a saved salary; (0, 0) when there is none.</summary>
        Public Function GetAnoMesVencimento(PKVencimento As Integer) As Tuple(Of Integer, Integer)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Ano, Mes FROM Vencimentos WHERE PK_Vencimento = @pk", SQL.Parameter("pk", PKVencimento))
            If dt.Rows.Count = 0 Then Return Tuple.Create(0, 0)
            Return Tuple.Create(CInt(dt.Rows(0)(0)), CInt(dt.Rows(0)(1)))
        End Function

        ''' <summary>The hourly pay of overtime outside lessons: the month's pay x 12 / (52 x the person's weekly hours; the full-time hours when it has none).</summary>
        Public Function GetValorHora_HorasExtras_NaoLet(Horario As Double, HorarioCompleto As Double, VencimentoHorario As Double) As Double
            Dim horas = If(Horario > 0, Horario, HorarioCompleto)
            If horas <= 0 Then Return 0
            Return UtilService.Arredonda(VencimentoHorario * 12 / (52 * horas), 2)
        End Function

        ''' <summary>The hourly pay of overtime lessons: the month's pay x 12 / (52 x full-time weekly hours).</summary>
        Public Function GetValorHora_HorasExtras_Let(Docente As Boolean, VencimentoHorario As Double, Ano As Integer, HorarioCompleto As Double) As Double
            If HorarioCompleto <= 0 Then Return 0
            Return UtilService.Arredonda(VencimentoHorario * 12 / (52 * HorarioCompleto), 2)
        End Function

    End Class

End Namespace

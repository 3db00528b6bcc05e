Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosServiceNew

        ''' <summary>
        ''' A month of 2019's social security file against the teachers' timetables: each saved line
        ''' of a teacher whose days differ from the month's 30 days in the share of a full timetable
        ''' of the salary (Valor_Abonos the days saved, Valor_Descontos the days recalculated,
        ''' Outras_Observacoes "nature##reference month##sign").
        ''' </summary>
        Public Function CheckDiasSSFicheiroDocentes_2019(Mes As Integer) As List(Of DTOValidadorDadosFunc)
            Dim res As New List(Of DTOValidadorDadosFunc)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal,
                "SELECT l.FK_Pessoal, l.Numero_Processo, l.Nome_Beneficiario, l.Sigla_NaturezaRemun, l.AnoMes_Referencia, l.Sinal_Remuneracao, l.Numero_Dias, " &
                "MAX(v.HorarioSemanal), MAX(v.HorarioCompleto), p.Docente FROM FicheiroSS f JOIN FicheiroSSLinhas l ON l.FK_FicheiroSS = f.PK_FicheiroSS " &
                "JOIN Vencimentos v ON v.FK_Pessoal = l.FK_Pessoal AND v.Ano = f.Ano AND v.Mes = f.Mes AND v.FK_Escola = f.Fk_Escola JOIN Pessoal p ON p.PK_Pessoal = l.FK_Pessoal " &
                "WHERE f.Fk_Escola = @e AND f.Ano = 2019 AND f.Mes = @m GROUP BY l.PK_LinhaFicheiroSS",
                SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola), SQL.Parameter("m", Mes)).Rows
                If Not VencimentosService.EDocente(r(9)) Then Continue For
                Dim semanal = VencimentosService.Numero(r(7)), completo = VencimentosService.Numero(r(8))
                Dim dias = If(completo > 0 AndAlso semanal > 0 AndAlso semanal < completo, CInt(Math.Round(30 * semanal / completo)), 30)
                If dias = VencimentosService.Inteiro(r(6)) Then Continue For
                res.Add(New DTOValidadorDadosFunc With {.PK_Pessoal = CInt(r(0)), .Numero_Processo = VencimentosService.Inteiro(r(1)), .Nome_Funcionario = VencimentosService.Texto(r(2)),
                    .Pessoal_Docente = True, .Valor_Abonos = VencimentosService.Inteiro(r(6)), .Valor_Descontos = dias,
                    .Outras_Observacoes = VencimentosService.Texto(r(3)) & "##" & VencimentosService.Texto(r(4)) & "##" & VencimentosService.Texto(r(5))})
            Next
            Return res
        End Function

    End Class

End Namespace

Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>
        ''' The days the staff member has served in the current step: from the last change of step (or, without one, the
        ''' transitional position's date) to today, counting only the service periods of the biographical register and
        ''' less the days those periods discount from progression.
        ''' </summary>
        Public Function GetNumDiasPermanenciaEscalao(IDFuncionario As Integer, EscolaContinente As Boolean, Docente As Boolean,
                                                     DataUltimaMudanca As String, DataPosicaoTransitoria As String) As Long
            Dim inicio As Date
            If Not Date.TryParse(DataUltimaMudanca, inicio) AndAlso Not Date.TryParse(DataPosicaoTransitoria, inicio) Then Return 0
            Dim ate = Date.Today
            Dim dias As Long = 0
            For Each p In New PessoalService().DaListaPessoalTempoServico(IDFuncionario, EscolaContinente)
                Dim di, df As Date
                If Not Date.TryParseExact(p.DataInicio, "dd-MM-yyyy", Nothing, Globalization.DateTimeStyles.None, di) Then Continue For
                If Not Date.TryParseExact(p.DataFim, "dd-MM-yyyy", Nothing, Globalization.DateTimeStyles.None, df) OrElse df > ate Then df = ate
                Dim a = If(di > inicio, di, inicio)
                If df < a Then Continue For
                dias += (df - a).Days + 1
                If di >= inicio Then dias -= p.Progressao
            Next
            Return Math.Max(0, dias)
        End Function

        ''' <summary>
        ''' The absences recorded for the staff member (FaltasFuncionario) that a service period's discount stands for: those
        ''' of the discounted kind of absence within the period's dates.
        ''' </summary>
        Public Function DaListaFaltasQueDescontaram(PK_PessoalTempoServico As Integer, PK_PessoalTempoServicoFaltas As Integer) As List(Of DTORegistoFaltasFuncionario)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT ff.PK_FaltaFuncionario, ff.Id_Falta, ff.Data_Falta, COALESCE(ff.Tempo, 0) AS Tempo, COALESCE(ff.Horas, 0) AS Horas, COALESCE(ff.MeioDia, 0) AS MeioDia, " &
                "COALESCE(f.Letra, '') AS Letra, COALESCE(f.Descr, '') AS Descr FROM PessoalTempoServicoFaltas tf " &
                "JOIN PessoalTempoServico ts ON ts.PK_PessoalTempoServico = tf.FK_PessoalTempoServico " &
                "JOIN FaltasFuncionario ff ON ff.Id_Funcionario = ts.IDFuncionario AND ff.Id_Falta = tf.FK_Falta " &
                "AND ff.Data_Falta >= ts.DataInicio AND (ts.DataFim IS NULL OR ff.Data_Falta <= ts.DataFim) " &
                "LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta WHERE tf.PK_PessoalTempoServicoFaltas = @tf AND ts.PK_PessoalTempoServico = @ts ORDER BY ff.Data_Falta",
                SQL.Parameter("tf", PK_PessoalTempoServicoFaltas), SQL.Parameter("ts", PK_PessoalTempoServico))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DTORegistoFaltasFuncionario With {
                .PK_FaltaFuncionario = CInt(r("PK_FaltaFuncionario")), .FK_Falta = CInt(r("Id_Falta")), .Letra = CStr(r("Letra")),
                .NomeFalta = CStr(r("Descr")), .Data_Falta = CDate(r("Data_Falta")).ToString("dd-MM-yyyy"), .Tempos = CInt(r("Tempo")),
                .Horas = CDec(r("Horas")), .Meio_Dia = CBool(r("MeioDia"))}).ToList()
        End Function


    End Class

End Namespace

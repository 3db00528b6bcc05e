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

    End Class

End Namespace

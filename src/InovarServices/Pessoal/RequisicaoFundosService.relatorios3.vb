Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class RequisicaoFundosService

        ''' <summary>The observations written on the month's funds request of a funding source; "" when there are none.</summary>
        Public Function GetObservacoesRequisicao(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Observacoes FROM RequisicaoFundos WHERE Ano_Requisicao = @a AND Mes_Requisicao = @m AND FF_Requisicao = @ff AND Observacoes IS NOT NULL",
                           SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF))
            Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>The Mod. RF3 file's name: the school's MISI code and the request number, e.g. "RF3_123456_07.pdf".</summary>
        Public Function DaNomeFicheiroRFundos(CodigoMISI As String, NumeroRequisicao As Integer) As String
            Return "RF3_" & CodigoMISI & "_" & NumeroRequisicao.ToString("00") & ".pdf"
        End Function

    End Class

End Namespace

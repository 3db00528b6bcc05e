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

        ''' <summary>The year's funds requests added up by funding source and rubric: the amount asked under each activity (columns named by the year's activity codes) and the total.</summary>
        Public Function GetAcumuladosReqFundosAtividades(IDEscola As Integer, Ano As Integer, NIFEscola As String) As DataTable
            Dim Activ = {GLOBAL_.ActivService.GetAtiv_190(Ano), GLOBAL_.ActivService.GetAtiv_191(Ano, NIFEscola), GLOBAL_.ActivService.GetAtiv_192(Ano, NIFEscola), GLOBAL_.ActivService.GetAtiv_197(Ano),
                         GLOBAL_.ActivService.GetAtiv_198(Ano), GLOBAL_.ActivService.GetAtiv_199(Ano), GLOBAL_.ActivService.GetAtiv_957(), GLOBAL_.ActivService.GetAtiv_519(Ano)}
            Dim Colunas = {"190", "191", "192", "197", "198", "199", "957", "519"}
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT q.FF_Requisicao AS FF, IFNULL(r.Sigla_Rubrica, '') AS Rubrica, " &
                         String.Join(", ", Colunas.Select(Function(c, i) "SUM(r.Valor_Activ" & c & ") AS `Atividade " & Activ(i) & "`")) & ", SUM(" & String.Join(" + ", Colunas.Select(Function(c) "r.Valor_Activ" & c)) & ") AS Total " &
                         "FROM RequisicaoFundos q JOIN RequisicaoFundos_Rubricas r ON r.FK_RequisicaoFundos = q.PK_RequisicaoFundos WHERE q.FK_Escola = @e AND q.Ano_Requisicao = @a " &
                         "GROUP BY q.FF_Requisicao, r.Sigla_Rubrica ORDER BY q.FF_Requisicao, r.Sigla_Rubrica", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano))
        End Function

    End Class

End Namespace

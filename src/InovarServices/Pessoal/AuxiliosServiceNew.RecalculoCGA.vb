Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosServiceNew

        ''' <summary>
        ''' The CGA of the school's salaries of a month recalculated with today's rate, for those the operation OperacaoLog has not corrected:
        ''' one month each, saved CGA, recalculated and the difference (saved less recalculated), on the salary itself. With Grava, the salaries
        ''' LPKVencimentos get the recalculated CGA and totals, logged as OperacaoLog.
        ''' </summary>
        Public Function Recalcula_CGA(IDEscola As Integer, Ano As Integer, Mes As Integer, pr As InovarMais.Core.Shared.ProgressReporter, Grava As Boolean, LPKVencimentos As List(Of Integer),
                                      Descricao As String, OperacaoLog As String, NIFEscola As String) As List(Of DTORecalculoVencimento)
            Dim lista As New List(Of DTORecalculoVencimento)
            Dim pks = New AuxiliosService().GetFKVencimentoParaRecalcularVenc(Ano, Mes, OperacaoLog)
            pks = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND Mes = @mes",
                        SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).Where(Function(pk) pks.Contains(pk)).ToList()
            If Grava Then pks = pks.Where(Function(pk) LPKVencimentos.Contains(pk)).ToList()
            Dim util As New UtilVencimentosService
            For Each pk In pks
                Dim r = AuxiliosService.RecalculaDesconto(pk, VencimentosService.TipoDescontoCGA, Grava, OperacaoLog, Descricao)
                If r Is Nothing OrElse (Not Grava AndAlso r.Item2 = r.Item3) Then Continue For
                Dim df = r.Item1.Vencimentos_DadosFunc
                Dim docente = SQL.Q(SQL.BdItem.Pessoal, "SELECT Docente FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", df.FK_Pessoal))
                lista.Add(New DTORecalculoVencimento With {._Processo = AuxiliosService.Processo(df.FK_Pessoal), ._Nome = df.Nome_Pessoal, ._FKVencimentoParaCorrigir = pk,
                          ._Docente = If(docente.Rows.Count = 1 AndAlso CStr(If(IsDBNull(docente.Rows(0)(0)), "", docente.Rows(0)(0))) = "S", "D", "ND"),
                          ._ListaMeses = New List(Of DTORecalculoVencimento_Mes) From {New DTORecalculoVencimento_Mes With {._NumeroMes = Mes, ._NomeMes = util.DaNomeMesVencimento(Mes, False, False),
                              ._ValorAtual = r.Item2, ._ValorRecalculado = r.Item3, ._ValorDiferenca = Math.Round(r.Item2 - r.Item3, 2)}}})
            Next
            Return lista
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosCGAService

        ''' <summary>The three lines of the month's CGA slip (PE093): the CGA quotas (type 4) discounted from the month's salaries under funding source 111, 123 and 242.</summary>
        Public Function Get_DadosImpressaoGuiaCGA(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of Double)
            Dim Parte = Function(FF As String) "IFNULL(SUM(IF(v.FonteFinanciamento = " & Val(FF) & ", vd.Valor, 0)), 0)"
            Dim r = SQL.Q(SQL.BdItem.Pessoal, "SELECT " & Parte(GLOBAL_.FFService.GetFF_111(Ano, "")) & ", " & Parte(GLOBAL_.FFService.GetFF_123(Ano, Mes, "")) & ", " & Parte(GLOBAL_.FFService.GetFF_243(Ano, "")) &
                          " FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = 4",
                          SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows(0)
            Return New List(Of Double) From {CDbl(r(0)), CDbl(r(1)), CDbl(r(2))}
        End Function

    End Class

End Namespace

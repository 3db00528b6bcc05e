Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class SubsidioFamiliarService

        ''' <summary>The family-allowance bracket (TabelaSubsidioFamiliar of the year) whose limits hold the reference income; "" when none does.</summary>
        Public Function DaEscalaoAbono(Ano As Integer, RendimentoReferencia As Double) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome_Escalao FROM TabelaSubsidioFamiliar WHERE Ano = @ano " &
                           "AND COALESCE(Limite_Inferior, 0) <= @r AND (Limite_Superior IS NULL OR @r <= Limite_Superior) ORDER BY Limite_Inferior LIMIT 1",
                           SQL.Parameter("ano", Ano), SQL.Parameter("r", RendimentoReferencia))
            Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace

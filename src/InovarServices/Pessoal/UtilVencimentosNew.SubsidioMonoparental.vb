Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>
        ''' The single-parent increase of a family-allowance bracket of the year, as a fraction (the
        ''' bracket's Majoracao_Monoparental, reference data the school keeps); 0 when none is set. The
        ''' third value its caller passes (0) is read by nothing.
        ''' </summary>
        Public Function GetValorSubsidioMonoparental(Ano As Integer, Escalao As Integer, Outro As Double) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Majoracao_Monoparental FROM TabelaSubsidioFamiliar WHERE Ano = @a AND Nome_Escalao = @e", SQL.Parameter("a", Ano), SQL.Parameter("e", CStr(Escalao)))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace

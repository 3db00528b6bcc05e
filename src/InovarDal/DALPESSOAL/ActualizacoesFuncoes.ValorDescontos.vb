Imports InovarMais.Core

Namespace Global.InovarDal.DALPESSOAL

    Partial Public NotInheritable Class ActualizacoesFuncoes

        ''' <summary>The staff's deductions of the keys listed as (3, 14) get the percentage valor; returns how many changed.</summary>
        Public Shared Function UpdateValorDescontos_PessoalDesconto(descontos As String, valor As Double, utilizador As String) As Integer
            ' Turns a bracketed list of integer keys into one named parameter per key. It runs a
            ' single parameterised UPDATE and returns the count reported by SQL.X. For "(3, 14)"
            ' the keys are 3 and 14, and the query ends in IN (@d0, @d1). "()" or a non-numeric
            ' entry makes CInt throw before any update runs.
            Dim chaves = descontos.Trim("("c, ")"c, " "c).Split(","c).Select(Function(d) CInt(d.Trim())).ToList()
            Dim ps = chaves.Select(Function(k, i) SQL.Parameter("d" & i, k)).ToList()
            ps.Add(SQL.Parameter("valor", valor))
            Return SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET Valor_Percentagem = @valor WHERE FK_Desconto IN (" & String.Join(", ", chaves.Select(Function(k, i) "@d" & i)) & ")", ps.ToArray())
        End Function

    End Class

End Namespace

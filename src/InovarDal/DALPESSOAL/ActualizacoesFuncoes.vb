Imports InovarMais.Core

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>Corrections the program applies to the Pessoal database's tables.</summary>
    Public NotInheritable Class ActualizacoesFuncoes

        ''' <summary>
        ''' Sets the limits and the amounts (up to 12 months, over 12 months) of one bracket of the
        ''' family allowance table of a year; the bracket is added when the year lacks it.
        ''' </summary>
        Public Shared Sub CorrigeValorTabelaSubsidioFamiliar(escalao As String, ano As Integer, limiteInferior As Decimal, limiteSuperior As Decimal, ate12Meses As Decimal, maior12Meses As Decimal, utilizador As String)
            Dim p = Function() New MySqlConnector.MySqlParameter() {SQL.Parameter("escalao", escalao), SQL.Parameter("ano", ano), SQL.Parameter("inf", limiteInferior),
                                                                    SQL.Parameter("sup", limiteSuperior), SQL.Parameter("ate12", ate12Meses), SQL.Parameter("maior12", maior12Meses)}
            If SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaSubsidioFamiliar SET Limite_Inferior = @inf, Limite_Superior = @sup, Ate12_Meses = @ate12, Maior12_Meses = @maior12 WHERE Ano = @ano AND Nome_Escalao = @escalao", p()) = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO TabelaSubsidioFamiliar (Ano, Nome_Escalao, Limite_Inferior, Limite_Superior, Ate12_Meses, Maior12_Meses) VALUES (@ano, @escalao, @inf, @sup, @ate12, @maior12)", p())
            End If
        End Sub

        ''' <summary>Deletes the brackets of a year named in a list written as ('5', '6').</summary>
        Public Shared Sub DeleteValoresTabelaSubsidioFamiliar(escaloes As String, ano As Integer)
            Dim nomes = escaloes.Trim("("c, ")"c, " "c).Split(","c).Select(Function(e) e.Trim().Trim("'"c)).ToList()
            Dim ps = nomes.Select(Function(n, i) SQL.Parameter("e" & i, n)).ToList()
            ps.Add(SQL.Parameter("ano", ano))
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaSubsidioFamiliar WHERE Ano = @ano AND Nome_Escalao IN (" & String.Join(", ", nomes.Select(Function(n, i) "@e" & i)) & ")", ps.ToArray())
        End Sub

    End Class

End Namespace

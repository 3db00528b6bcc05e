Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>True when no institution is chosen (0) or the chosen one is the "other" entry, whose name is typed by hand.</summary>
        Public Function VerificaUniversidadeOutra(IDUniversidade As Integer) As Boolean
            If IDUniversidade = 0 Then Return True
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM Universidades WHERE PK_Universidade = @id AND Outra", SQL.Parameter("id", IDUniversidade)).Rows.Count > 0
        End Function

        ''' <summary>The age in whole years on a day (Ate) of someone born on Nascimento.</summary>
        Public Function CalculaIdade(Nascimento As Date, Ate As Date) As Integer
            Dim idade = Ate.Year - Nascimento.Year
            If Ate < Nascimento.AddYears(idade) Then idade -= 1
            Return Math.Max(0, idade)
        End Function

    End Class

End Namespace

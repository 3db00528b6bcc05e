Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class VencimentosServiceNew

        ''' <summary>How much sick leave takes from the month's base pay: the pay lost on the sick days.</summary>
        Public Function GetAlteracaoVencimentoValorDoenca(FK_Pessoal As Integer, Ano As Integer, Mes As Integer, Doenca As DTOVencDoenca, DadosFunc As Object, Extra As Object) As Double
            If Doenca Is Nothing Then Return 0
            Return GLOBAL_.UtilService.Arredonda(Doenca.PerdaVenc_Total, 2)
        End Function

    End Class

End Namespace

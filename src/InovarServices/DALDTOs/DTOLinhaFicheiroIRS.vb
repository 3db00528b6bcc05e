Namespace Global.InovarServices.DALDTOs

    ''' <summary>One person's line of the IRS list of a month or year: income, IRS withheld, compulsory contributions, ADSE, union dues, earlier years' income and supplementary IRS.</summary>
    Public Class DTOLinhaFicheiroIRS

        Public Property FK_Pessoal As Integer
        Public Property Numero_Processo As Integer
        Public Property NIF_Funcionario As String = ""
        Public Property Nome_Funcionario As String = ""
        Public Property Tipo_Rendimento As String = ""
        Public Property Mes As Integer
        Public Property Rendimentos_Ano As Double
        Public Property Retencao_Ano As Double
        Public Property Contribuicao_Final As Double
        Public Property Contribuicao_ADSE As Double
        Public Property Quotizacao_Sindicatos As Double
        Public Property _ContribuicoesFacultativas As Double
        Public Property Isento_Sobretaxa As Boolean
        Public Property Isento_Sindicatos As Boolean
        Public Property AnosAnteriores_Valor As Double
        Public Property Tributavel_IRSSuplementar As Double
        Public Property Desconto_IRSSuplementar As Double

    End Class

End Namespace

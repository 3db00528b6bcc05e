Namespace Global.InovarServices.DALDTOs

    ''' <summary>One worker's line of the month's social security file: remuneration nature, days, pay by funding source and the rates.</summary>
    Public Class DTOLinhaFicheiroSS

        Public Property PK_LinhaFicheiroSS As Integer
        Public Property FK_Pessoal As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Beneficiario As String = ""
        Public Property Numero_SS As String = ""
        Public Property Data_Nascimento As String = ""
        Public Property AnoMes_Referencia As String = ""
        Public Property Sigla_NaturezaRemun As Double
        Public Property Descricao_NaturezaRemun As Double
        Public Property Sinal_Remuneracao As String = ""
        Public Property Numero_Dias As Integer
        Public Property Fonte_Financiamento As Integer
        Public Property Remuneracao_111 As Double
        Public Property Remuneracao_123 As Double
        Public Property Remuneracao_242 As Double
        Public Property Remuneracao_Final As Double
        Public Property Taxa_Funcionario As Double
        Public Property Taxa_Entidade As Double
        Public Property Registo_Manual As Boolean
        Public Property _AlteracaoManual As Boolean

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>One social security remuneration line of a salary (code, days, amount and rate).</summary>
    Public Class DTOVencimentoDescontoSS

        Public Property AnoMes_Referencia As String = ""
        Public Property Numero_SS As String = ""
        Public Property Nome_Pessoa As String = ""
        Public Property Data_Nascimento As String = ""
        Public Property Tipo_Remuneracao As String = ""
        Public Property Sinal_Remuneracao As String = ""
        Public Property Valor_Abono As Double
        Public Property Sinal_Dias As String = ""
        Public Property Numero_Dias As Integer
        Public Property Taxa_Aplicada As Double
        Public Property Valor_Desconto As Double

    End Class

End Namespace

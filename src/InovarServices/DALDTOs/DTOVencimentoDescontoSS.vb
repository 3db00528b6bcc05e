Namespace Global.InovarServices.DALDTOs

    ''' <summary>One social security remuneration line of a salary (code, days, amount and rate).</summary>
    Public Class DTOVencimentoDescontoSS

        ''' <summary>
        ''' PK_VencimentoDescontoSS keys this line and FK_Vencimento holds the key of the salary it
        ''' belongs to.
        ''' </summary>
        Public Property PK_VencimentoDescontoSS As Integer
        Public Property FK_Vencimento As Integer
        Public Property AnoMes_Referencia As String = ""
        Public Property Numero_SS As String = ""
        Public Property Nome_Pessoa As String = ""
        Public Property Data_Nascimento As String = ""
        Public Property Tipo_Remuneracao As String = ""
        ''' <summary>
        ''' The signs of the amount and of the days are Strings kept apart from Valor_Abono and
        ''' Numero_Dias, which hold the magnitudes.
        ''' </summary>
        Public Property Sinal_Remuneracao As String = ""
        Public Property Valor_Abono As Double
        Public Property Sinal_Dias As String = ""
        Public Property Numero_Dias As Integer
        Public Property Taxa_Aplicada As Double
        Public Property Valor_Desconto As Double

        ''' <summary>
        ''' With no arguments, the String properties keep "" from their initializers and the numbers
        ''' stay 0, so a new line never holds Nothing text.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Numero_Dias comes right after Data_Nascimento and before Sinal_Remuneracao and
        ''' Tipo_Remuneracao, so this order differs from the property order; passing those two
        ''' Strings the other way round still compiles.
        ''' </summary>
        Public Sub New(PK_VencimentoDescontoSS As Integer, FK_Vencimento As Integer, AnoMes_Referencia As String, Numero_SS As String, Nome_Pessoa As String, Data_Nascimento As String,
                       Numero_Dias As Integer, Sinal_Remuneracao As String, Tipo_Remuneracao As String, Valor_Abono As Double, Sinal_Dias As String, Taxa_Aplicada As Double, Valor_Desconto As Double)
            ' Me. is required because each parameter has the same name as its property and would
            ' otherwise hide it.
            Me.PK_VencimentoDescontoSS = PK_VencimentoDescontoSS : Me.FK_Vencimento = FK_Vencimento : Me.AnoMes_Referencia = AnoMes_Referencia : Me.Numero_SS = Numero_SS
            Me.Nome_Pessoa = Nome_Pessoa : Me.Data_Nascimento = Data_Nascimento : Me.Numero_Dias = Numero_Dias : Me.Sinal_Remuneracao = Sinal_Remuneracao
            Me.Tipo_Remuneracao = Tipo_Remuneracao : Me.Valor_Abono = Valor_Abono : Me.Sinal_Dias = Sinal_Dias : Me.Taxa_Aplicada = Taxa_Aplicada : Me.Valor_Desconto = Valor_Desconto
        End Sub

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>One worker's line of the month's social security file: remuneration nature, days, pay by funding source and the rates.</summary>
    Public Class DTOLinhaFicheiroSS

        ''' <summary>
        ''' A line built this way has every string "", every number 0 and both flags False.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters come in a different order from the property declarations: Valor_Desconto
        ''' is declared third but passed after the two rates. Callers must follow this signature,
        ''' since many parameters share a type and a swap would still compile.
        ''' </summary>
        Public Sub New(PK_LinhaFicheiroSS As Integer, FK_FicheiroSS As Integer, FK_Pessoal As Integer, Numero_Processo As Integer, Numero_Dias As Integer,
                       Nome_Beneficiario As String, Numero_SS As String, Data_Nascimento As String, AnoMes_Referencia As String, Sigla_NaturezaRemun As String,
                       Descricao_NaturezaRemun As String, Sinal_Remuneracao As String, Remuneracao_Final As Double, Fonte_Financiamento As String,
                       Remuneracao_111 As Double, Remuneracao_123 As Double, Remuneracao_242 As Double, Taxa_Funcionario As Double, Taxa_Entidade As Double,
                       Valor_Desconto As Double, Registo_Manual As Boolean, AlteracaoManual As Boolean)
            ' Me. is needed because every parameter has the same name as its property; without it
            ' each parameter would be assigned to itself and the line would stay empty.
            Me.PK_LinhaFicheiroSS = PK_LinhaFicheiroSS : Me.FK_FicheiroSS = FK_FicheiroSS : Me.FK_Pessoal = FK_Pessoal : Me.Numero_Processo = Numero_Processo
            Me.Numero_Dias = Numero_Dias : Me.Nome_Beneficiario = Nome_Beneficiario : Me.Numero_SS = Numero_SS : Me.Data_Nascimento = Data_Nascimento
            Me.AnoMes_Referencia = AnoMes_Referencia : Me.Sigla_NaturezaRemun = Sigla_NaturezaRemun : Me.Descricao_NaturezaRemun = Descricao_NaturezaRemun
            Me.Sinal_Remuneracao = Sinal_Remuneracao : Me.Remuneracao_Final = Remuneracao_Final : Me.Fonte_Financiamento = Fonte_Financiamento
            Me.Remuneracao_111 = Remuneracao_111 : Me.Remuneracao_123 = Remuneracao_123 : Me.Remuneracao_242 = Remuneracao_242
            Me.Taxa_Funcionario = Taxa_Funcionario : Me.Taxa_Entidade = Taxa_Entidade : Me.Valor_Desconto = Valor_Desconto
            ' The AlteracaoManual parameter, unlike the others, is stored under a different name:
            ' _AlteracaoManual.
            Me.Registo_Manual = Registo_Manual : Me._AlteracaoManual = AlteracaoManual
        End Sub

        Public Property PK_LinhaFicheiroSS As Integer
        Public Property FK_FicheiroSS As Integer
        ''' <summary>
        ''' Valor_Desconto is stored as given. Nothing here derives it from the remuneration or the
        ''' rates.
        ''' </summary>
        Public Property Valor_Desconto As Double
        Public Property FK_Pessoal As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Beneficiario As String = ""
        Public Property Numero_SS As String = ""
        Public Property Data_Nascimento As String = ""
        ''' <summary>
        ''' The reference year-month and the birth date are held as strings, with no format checked
        ''' here.
        ''' </summary>
        Public Property AnoMes_Referencia As String = ""
        Public Property Sigla_NaturezaRemun As String = ""
        Public Property Descricao_NaturezaRemun As String = ""
        ''' <summary>
        ''' The remuneration sign is kept as text beside the value; nothing in this class applies it
        ''' to Remuneracao_Final.
        ''' </summary>
        Public Property Sinal_Remuneracao As String = ""
        Public Property Numero_Dias As Integer
        Public Property Fonte_Financiamento As String = ""
        ''' <summary>
        ''' No member adds the 111, 123 and 242 values into Remuneracao_Final; each is set
        ''' separately.
        ''' </summary>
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

Namespace Global.InovarServices.DALDTOs

    ''' <summary>One subscriber's line of the month's CGA file: situation and movement codes, pay, quota and contribution by funding source.</summary>
    Public Class DTOLinhaFicheiroCGA

        ''' <summary>
        ''' A new line has key 0. The staff, salary, deduction and situation-code keys are plain
        ''' integers, with nothing resolved here.
        ''' </summary>
        Public Property PK_FicheiroCGAValor As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Vencimento As Integer
        Public Property FK_Desconto As Integer
        Public Property FK_CodigoSituacao As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Beneficiario As String = ""
        ''' <summary>
        ''' The CGA number, beneficiary number and professional category are held as Double, not as
        ''' text.
        ''' </summary>
        Public Property Numero_CGA As Double
        Public Property NumBeneficiario As Double
        Public Property Categoria_Profissional As Double
        Public Property Codigo_Situacao As String = ""
        Public Property Descricao_Codigo As String = ""
        Public Property Designacao_Codigo As String = ""
        ''' <summary>
        ''' The movement code is an Integer while the situation code beside it is a String with its
        ''' own description and designation fields.
        ''' </summary>
        Public Property Codigo_Movimento As Integer
        Public Property Data_Efeito As String = ""
        Public Property Numero_Dias As Integer
        ''' <summary>
        ''' Complete and partial hours are both Double and are stored independently of Numero_Dias.
        ''' </summary>
        Public Property Horario_Completo As Double
        Public Property Horario_Parcial As Double
        Public Property Fonte_Financiamento As String = ""
        ''' <summary>
        ''' Only funding source 123 uses the underscore names (_Remuneracao123, _Quota123,
        ''' _Contribuicao123). No member sums the three sources into the _Final fields, so each
        ''' total is set by the caller.
        ''' </summary>
        Public Property Remuneracao_111 As Double
        Public Property Remuneracao_242 As Double
        Public Property _Remuneracao123 As Double
        Public Property Remuneracao_Final As Double
        Public Property Quota_111 As Double
        Public Property Quota_242 As Double
        Public Property _Quota123 As Double
        Public Property Quota_Final As Double
        Public Property Contribuicao_111 As Double
        Public Property Contribuicao_242 As Double
        Public Property _Contribuicao123 As Double
        Public Property Contribuicao_Final As Double
        ''' <summary>
        ''' Registo_Manual and _AlteracaoManual are separate flags, both False on a new line.
        ''' </summary>
        Public Property Registo_Manual As Boolean
        Public Property _AlteracaoManual As Boolean

    End Class

End Namespace

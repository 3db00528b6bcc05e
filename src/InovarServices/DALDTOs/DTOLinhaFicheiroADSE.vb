Namespace Global.InovarServices.DALDTOs

    ''' <summary>One beneficiary's line of the month's ADSE file: pay, deduction and employer contribution by funding source, with the beneficiary's numbers.</summary>
    Public Class DTOLinhaFicheiroADSE

        ''' <summary>
        ''' A new line has key 0 and all amounts 0. The staff and salary keys are plain integers,
        ''' with no lookup here.
        ''' </summary>
        Public Property PK_LinhaFicheiroADSE As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Vencimento As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome_Beneficiario As String = ""
        Public Property NIF_Beneficiario As String = ""
        Public Property NISS_Beneficiario As String = ""
        Public Property NCGA_Beneficiario As String = ""
        Public Property NUB_Beneficiario As String = ""
        ''' <summary>
        ''' The reporting year and month, and the transfer date, are held as strings, with no format
        ''' checked here.
        ''' </summary>
        Public Property AnoMes_Reporte As String = ""
        Public Property Tipo_Movimento As Integer
        Public Property Tipo_Transferencia As Integer
        Public Property NIPC_Transferencia As String = ""
        Public Property Data_Transferencia As String = ""
        Public Property Fonte_Financiamento As String = ""
        ''' <summary>
        ''' No member adds the 111, 123 and 242 values into Remuneracao_Final, nor does this for the
        ''' deduction, employer-remuneration and contribution groups below. Whoever fills the line
        ''' sets each total separately.
        ''' </summary>
        Public Property Remun111_Valor As Double
        Public Property Remun123_Valor As Double
        Public Property Remun242_Valor As Double
        Public Property Remuneracao_Final As Double
        Public Property Desconto111_Valor As Double
        Public Property Desconto123_Valor As Double
        Public Property Desconto242_Valor As Double
        Public Property Desconto_Final As Double
        Public Property Remun111_Entidade As Double
        Public Property Remun123_Entidade As Double
        Public Property Remun242_Entidade As Double
        Public Property Remun_Entidade As Double
        Public Property Contrib111_Valor As Double
        Public Property Contrib123_Valor As Double
        Public Property Contrib242_Valor As Double
        Public Property Contribuicao_Final As Double
        ''' <summary>
        ''' The beneficiary and employer rates are only stored; nothing here multiplies them into
        ''' the deduction or contribution values.
        ''' </summary>
        Public Property Taxa_Beneficiario As Double
        Public Property Taxa_Entidade As Double
        ''' <summary>
        ''' The two flags are independent and both False by default: Registo_Manual and
        ''' _AlteracaoManual are set apart, and neither is derived from the other.
        ''' </summary>
        Public Property Registo_Manual As Boolean
        Public Property _AlteracaoManual As Boolean

    End Class

End Namespace

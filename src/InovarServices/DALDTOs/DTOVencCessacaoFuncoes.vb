Namespace Global.InovarServices.DALDTOs

    ''' <summary>Termination compensation of a salary.</summary>
    Public Class DTOVencCessacaoFuncoes

        ''' <summary>
        ''' Contract length is kept both as months and as days. Dias_ContratoFormula sits beside
        ''' Dias_Contrato, so the day figure given to the formula can be held apart from the raw
        ''' count.
        ''' </summary>
        Public Property Meses_Contrato As Double
        Public Property Dias_Contrato As Double
        Public Property Dias_ContratoFormula As Double
        Public Property Num_DiasContrato As Double
        Public Property Total_DiasContrato As Double
        Public Property Total_Contrato As Double
        ''' <summary>
        ''' Num_DiasFerias is the only whole-number count in this class; every other figure is a
        ''' Double that starts at zero.
        ''' </summary>
        Public Property Num_DiasFerias As Integer
        Public Property Valor_DiasFerias As Double
        Public Property Total_Ferias As Double
        Public Property Remuneracao_Mes As Double
        ''' <summary>
        ''' The rescission block appears twice, once plain and once with the IRS suffix, and each
        ''' copy has years, percentage, average pay and total.
        ''' </summary>
        Public Property Rescisao_Anos As Double
        Public Property Rescisao_Percentagem As Double
        Public Property Rescisao_RemunMedia As Double
        Public Property Rescisao_Total As Double
        Public Property Rescisao_AnosIRS As Double
        Public Property Rescisao_PercentagemIRS As Double
        Public Property Rescisao_RemunMediaIRS As Double
        Public Property Rescisao_TotalIRS As Double
        Public Property Valor_Retroactivo As Double
        Public Property Valor_RetroactivoR As Double
        Public Property Valor_RetroativoFerias As Double
        Public Property Valor_RetroativoFeriasR As Double
        ''' <summary>
        ''' The number of days counted per year of work is stored with each salary, not fixed in the
        ''' class.
        ''' </summary>
        Public Property _NumDiasPorUmAnoTrabalho As Double

    End Class

End Namespace

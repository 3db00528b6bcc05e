Namespace Global.InovarServices.DALDTOs

    ''' <summary>One entry of a salary's change history.</summary>
    Public Class DTOVencimentoLog

        Public Property Tipo_Log As String = ""
        ''' <summary>
        ''' The log date is kept as a String, not a Date.
        ''' </summary>
        Public Property Data_Log As String = ""
        Public Property Nome_Utilizador As String = ""
        Public Property Endereco_IP As String = ""
        ''' <summary>
        ''' Each Anterior/Actual pair holds a total before and after the change, for base pay,
        ''' allowances, deductions and the amount to receive, so the log shows what moved.
        ''' </summary>
        Public Property Venc_BaseAnterior As Double
        Public Property Venc_BaseActual As Double
        Public Property Abonos_Anterior As Double
        Public Property Abonos_Actual As Double
        Public Property Descontos_Anterior As Double
        Public Property Descontos_Actual As Double
        Public Property Receber_Anterior As Double
        Public Property Receber_Actual As Double
        ''' <summary>
        ''' A Boolean flag that defaults to False.
        ''' </summary>
        Public Property _GravouSemRecalcDescontos As Boolean

    End Class

End Namespace

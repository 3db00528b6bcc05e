Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A salary of an additional month with its IRS as saved and as recalculated.</summary>
    Public Class DTORecalculoIRSMesAdicional
        Public Property PK_Vencimento As Integer
        Public Property Numero_Processo As Integer
        Public Property Nome As String
        Public Property Fonte_Financiamento As String
        Public Property IRS_Atual As Double
        Public Property IRS_Recalculado As Double
    End Class

End Namespace

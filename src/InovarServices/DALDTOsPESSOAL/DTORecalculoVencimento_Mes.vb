Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One month of a salary recalculation: the value paid, the recalculated one and their difference (allowances, meal subsidy, overtime).</summary>
    Public Class DTORecalculoVencimento_Mes
        Public Property _NumeroMes As Integer
        Public Property _NomeMes As String
        Public Property _ValorAtual As Double
        Public Property _ValorRecalculado As Double
        Public Property _ValorDiferenca As Double
        Public Property _DiferencaSubRef As Double
        Public Property _DiferencaHorasExtras As Double
    End Class

End Namespace

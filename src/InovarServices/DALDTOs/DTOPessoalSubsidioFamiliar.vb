Namespace Global.InovarServices.DALDTOs

    ''' <summary>The family allowance part of a staff record (TabFiscal).</summary>
    Public Class DTOPessoalSubsidioFamiliar
        Public Property Rendimento_Agregado As Double
        Public Property Rendimento_Escalao As Integer
        Public Property Escalao_Subsidio As Integer
        Public Property Situacao_Gravidez As Boolean
        Public Property Regime_Monoparental As Boolean
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>The family allowance part of a staff record (TabFiscal).</summary>
    Public Class DTOPessoalSubsidioFamiliar
        ''' <summary>The key of the row the allowance is kept in: the record's own (PK_Pessoal).</summary>
        Public Property PK_PessoalSubsidioFamiliar As Integer
        Public Property Rendimento_Agregado As Double
        Public Property Rendimento_Escalao As Integer
        Public Property Escalao_Subsidio As Integer
        Public Property Situacao_Gravidez As Boolean
        Public Property Regime_Monoparental As Boolean
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>A family-allowance bracket of a year (TabelaSubsidioFamiliar): reference income limits and the amount by the child's age.</summary>
    Public Class DTOTabelaSubsidioFamiliar
        Public Property PK_TabelaSubFamiliar As Integer
        Public Property Nome_Escalao As String = ""
        Public Property Limite_Inferior As Double
        Public Property Limite_Superior As Double
        Public Property Ate12_Meses As Double
        Public Property _Entre12e36Meses As Double
        Public Property Maior12_Meses As Double
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>The supplementary IRS of a salary, with the detail per earlier month.</summary>
    Public Class DTOVencimentoDescIRSSuplementar

        Public Property Valor_Desconto As Double
        Public Property _LDTOIRSRetroDetail As List(Of DTOVencimentoDescIRSRetroSuplDetail) = New List(Of DTOVencimentoDescIRSRetroSuplDetail)

    End Class

End Namespace

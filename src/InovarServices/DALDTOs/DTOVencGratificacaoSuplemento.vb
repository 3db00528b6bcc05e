Namespace Global.InovarServices.DALDTOs

    ''' <summary>A bonus or supplement of a salary.</summary>
    Public Class DTOVencGratificacaoSuplemento

        Public Property Valor_Abono As Double
        Public Property Valor_Fixo As Double
        Public Property Valor_FixoR As Double

    End Class

End Namespace

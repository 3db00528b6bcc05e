Namespace Global.InovarServices.DALDTOs

    ''' <summary>A deduction of the Descontos table: abbreviation, description, type, how its value is given (value or percentage), and the entity it is paid to (address, tax number, account).</summary>
    Public Class DTODescontos

        Public Property PK_Desconto As Integer
        Public Property Desconto As String = ""
        Public Property Abreviatura As String = ""
        Public Property TipoDesconto As Integer
        Public Property Desconta_ValorPerc As String = ""
        Public Property Valor_Descontar As Double
        Public Property Casas_Arredondar As Integer
        Public Property Morada As String = ""
        Public Property Morada2 As String = ""
        Public Property Codigo_Postal As String = ""
        Public Property FK_CodigoPostal As String = ""
        Public Property Email As String = ""
        Public Property NumCF As String = ""
        Public Property NumConta As String = ""
        Public Property _BICSwift As String = ""
        Public Property _ClassifPOC_D As String = ""
        Public Property _ClassifPOC_ND As String = ""

    End Class

End Namespace

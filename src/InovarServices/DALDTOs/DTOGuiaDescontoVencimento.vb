Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' A deduction slip (guia) of a payroll month and funding source: the deduction, its number,
    ''' date and payment date, its value and the split by funding source (teaching D and non-teaching
    ''' ND staff).
    ''' </summary>
    Partial Public Class DTOGuiaDescontoVencimento

        Public Property PK_GuiaDescontoVencimento As Integer
        Public Property FK_Desconto As Integer
        Public Property Tipo_Desconto As Integer
        Public Property Abreviatura As String = ""
        Public Property Numero_Guia As Integer
        Public Property Descricao_Guia As String = ""
        Public Property Data_Guia As String = ""
        Public Property Data_Pagamento As String = ""
        Public Property Valor_Guia As Double
        Public Property _FKPessoalDesconto As Integer
        Public Property _TipoRendimentoIRS As String = ""
        Public Property _GuiaExportadaIGEFENoMes As Integer
        Public Property _EmailEntidadeGuia As String = ""
        Public Property _FF111Valor As Double
        Public Property _FF111ValorD As Double
        Public Property _FF111ValorND As Double
        Public Property _FF123Valor As Double
        Public Property _FF123ValorD As Double
        Public Property _FF123ValorND As Double
        Public Property _FF242Valor As Double
        Public Property _FF242ValorD As Double
        Public Property _FF242ValorND As Double
        Public Property _ListaAnexosEmail As New List(Of DTOEmailGuiaVencimentoAnexos)

    End Class

End Namespace

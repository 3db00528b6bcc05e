Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' What an absence type deducts from pay (table Faltas_Desconta_Vencimento), for the convergent
    ''' scheme (RC, CGA) and for social security (RSS).
    ''' </summary>
    Public Class DTOFaltasDescontaVencimento
        ''' <summary>
        ''' There is no constructor, so the strings start as Nothing rather than "" and the flags
        ''' start as False.
        ''' </summary>
        Public Property PK_FaltaDescontaVenc As Integer
        Public Property FK_Falta As Integer
        Public Property Cod_Falta As String
        Public Property Nome_Falta As String
        ''' <summary>
        ''' This flag applies to the absence type as a whole, not to only the RC group or only the
        ''' RSS group.
        ''' </summary>
        Public Property _FaltaDiasUteis As Boolean
        Public Property RC_SubRefeicao As Boolean
        Public Property RC_Vencimento As Boolean
        Public Property RC_Doenca As Boolean
        Public Property RC_Parentalidade As Boolean
        ''' <summary>
        ''' The parental-leave rate type is an Integer code, unlike the Boolean flags around it, and
        ''' each scheme has its own.
        ''' </summary>
        Public Property RC_ParentalidadeTipoTaxa As Integer
        Public Property RC_Injustificada As Boolean
        Public Property RC_CGA As Boolean
        ''' <summary>
        ''' The RSS flags follow the RC flags one for one. RSS_SS takes the place of RC_CGA.
        ''' </summary>
        Public Property RSS_SubRefeicao As Boolean
        Public Property RSS_Vencimento As Boolean
        Public Property RSS_Doenca As Boolean
        Public Property RSS_Parentalidade As Boolean
        Public Property RSS_ParentalidadeTipoTaxa As Integer
        Public Property RSS_Injustificada As Boolean
        Public Property RSS_SS As Boolean
    End Class

End Namespace

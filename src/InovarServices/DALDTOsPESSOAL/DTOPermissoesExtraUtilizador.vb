Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A user's extra rights (PermissoesExtraUtilizador): which requests they validate, and the exceptions to the profile's access.</summary>
    Public Class DTOPermissoesExtraUtilizador
        Public Property _PodeApagarVencimentos As Boolean
        Public Property _PodeValidarPedidoAtualizDados As Boolean
        Public Property _PodeValidarJustifFaltas As Boolean
        Public Property _PodeValidarPedidoFerias As Boolean
        Public Property _PodeValidarPedidoTransfProc As Boolean
        Public Property _PodeValidarPedidoFaltas As Boolean
        Public Property _IgnoraGestaoProcessos As Boolean
        Public Property _AcessoAvaliacaoDesempenho As Boolean
        Public Property _PodeVerBotaoFNaListaPessoal As Boolean
    End Class

End Namespace

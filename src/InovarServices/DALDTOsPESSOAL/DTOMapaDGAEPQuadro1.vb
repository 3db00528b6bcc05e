Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Social balance table 1: staff by kind of tie (appointment, open-ended contract, fixed and open term) and sex.</summary>
    Public Class DTOMapaDGAEPQuadro1
        Inherits DTOMapaPorCategoria
        Public Property Nomeacao_M As Integer
        Public Property Nomeacao_F As Integer
        Public Property QuadroCit_M As Integer
        Public Property QuadroCit_F As Integer
        Public Property TermoCerto_M As Integer
        Public Property TermoCerto_F As Integer
        Public Property TermoIncerto_M As Integer
        Public Property TermoIncerto_F As Integer
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>One month of retroactives for a pay-position change.</summary>
    Public Class DTOVencBaseRetroativoAltPosRemun

        ''' <summary>
        ''' Each row is one month of one year. It carries the month name, which starts empty, and
        ''' the index in force for that month.
        ''' </summary>
        Public Property _PKVencBaseRetroativoAA As Integer
        Public Property _AnoRetroativo As Integer
        Public Property _MesRetroativo As Integer
        Public Property _NomeMesRetroativo As String = ""
        Public Property _IndiceMesRetroativo As Integer
        Public Property _VencBaseAtual As Double
        Public Property _VencRecebidoMesRetroativo As Double
        Public Property _ValorRetroativo As Double
        Public Property _NumeroDiasVenc As Double
        Public Property _NumDiasGreve As Double
        Public Property _NumTemposHorasGreve As Double
        Public Property _HorarioIncompleto As Boolean
        Public Property _MudouSSCGA As Boolean
        ''' <summary>
        ''' These Boolean flags start False, so a row carries its manual-change, manual-entry and
        ''' delete marks alongside its values only once they are set.
        ''' </summary>
        Public Property _AlteracaoManual As Boolean
        Public Property _RegistoManual As Boolean
        Public Property _ApagarRegisto As Boolean

    End Class

End Namespace

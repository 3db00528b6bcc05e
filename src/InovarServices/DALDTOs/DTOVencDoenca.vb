Namespace Global.InovarServices.DALDTOs

    ''' <summary>Sick-leave detail of a salary (pay lost and recovered).</summary>
    Public Class DTOVencDoenca

        ''' <summary>
        ''' Sick-leave absences start as an empty list, so callers can append to it without a null
        ''' check.
        ''' </summary>
        Public Property ListaFaltas_Doenca As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        Public Property ValorDias_ZeroPerc As Double
        ''' <summary>
        ''' Loss and recovery of pay each have a plain and an R figure, and the Total_Doenca and
        ''' Total_DoencaR pair keeps the same split.
        ''' </summary>
        Public Property PerdaVenc_Total As Double
        Public Property PerdaVenc_TotalR As Double
        Public Property RecupVenc_Total As Double
        Public Property RecupVenc_TotalR As Double
        Public Property Total_Doenca As Double
        Public Property Total_DoencaR As Double
        Public Property _DiasRetroativoAno As Double
        Public Property _TotalRetroativoAno As Double

    End Class

End Namespace

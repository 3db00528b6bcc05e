Namespace Global.InovarServices.DALDTOs

    ''' <summary>The base-pay allowance of a salary: days worked, absences discounted, retroactives.</summary>
    Public Class DTOVencRubricaPrincipal

        ''' <summary>
        ''' Base pay and days worked sit beside the amounts to process. The changes are split into
        ''' mandatory and optional, each for the current year and for earlier years.
        ''' </summary>
        Public Property Vencimento_Base As Double
        Public Property NumeroDias_Trabalho As Double
        Public Property Valor_Processar As Double
        Public Property Valor_ProcessarAlteracoes As Double
        Public Property Alteracoes_Obrigatorias As Double
        Public Property Alteracoes_Facultativas As Double
        Public Property AlteracoesObrigatorias_AnosAnteriores As Double
        Public Property AlteracoesFacultativas_AnosAnteriores As Double
        ''' <summary>
        ''' Absence discounts are held as one DTOVencBaseTipoFalta per type in a list that starts
        ''' empty, with the grand totals kept beside it.
        ''' </summary>
        Public Property Tabela_TipoFaltas As List(Of DTOVencBaseTipoFalta) = New List(Of DTOVencBaseTipoFalta)
        Public Property Total_TipoFaltas As Double
        Public Property Total_TipoFaltasAlteracoes As Double
        ''' <summary>
        ''' Base-pay retroactives per month start as an empty list, and their totals and the IRS
        ''' difference are stored next to it.
        ''' </summary>
        Public Property Tabela_Retroactivos As List(Of DTOVencBaseRetroactivo) = New List(Of DTOVencBaseRetroactivo)
        Public Property Total_Retroactivos As Double
        Public Property Total_AnosAnteriores As Double
        Public Property Total_DiferencaIRS As Double
        ''' <summary>
        ''' The R fields describe a retroactive twice, by days and by months. Each has a count, a
        ''' unit value, a total and an effective date, and the dates start empty.
        ''' </summary>
        Public Property Numero_DiasR As Double
        Public Property Valor_DiaR As Double
        Public Property Total_DiasR As Double
        Public Property DataEfeito_DiasR As String = ""
        Public Property Numero_MesesR As Double
        Public Property Valor_MesR As Double
        Public Property Total_MesR As Double
        Public Property DataEfeito_MesR As String = ""
        Public Property Rendimentos_OutraEscola As Double
        ''' <summary>
        ''' Both nested allowances are created with the object, so their values can be read or set
        ''' without a null check.
        ''' </summary>
        Public Property Contrato_EmpregoInsercao As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property Pessoal_Limpeza As DTOVencPessoalLimpeza = New DTOVencPessoalLimpeza
        ''' <summary>
        ''' Three lists of pay-position retroactive rows start empty. Each has its own start year
        ''' and month in the Integer pairs below, which stay 0 until set.
        ''' </summary>
        Public Property _LRetroativosAltPosRemun As List(Of DTOVencBaseRetroativoAltPosRemun) = New List(Of DTOVencBaseRetroativoAltPosRemun)
        Public Property _LRetroativosAltPosRemunAA As List(Of DTOVencBaseRetroativoAltPosRemun) = New List(Of DTOVencBaseRetroativoAltPosRemun)
        Public Property _LRetroativosVencBaseAA As List(Of DTOVencBaseRetroativoAltPosRemun) = New List(Of DTOVencBaseRetroativoAltPosRemun)
        Public Property _AnoInicioRetroativoAA As Integer
        Public Property _MesInicioRetroativoAA As Integer
        Public Property _AnoInicioRetroativoAltPosRemun As Integer
        Public Property _MesInicioRetroativoAltPosRemun As Integer
        Public Property _AnoInicioRetroativoAltPosRemunAA As Integer
        Public Property _MesInicioRetroativoAltPosRemunAA As Integer
        Public Property _DataEfeitoAltPosRemunAA As String = ""
        Public Property _NumMesesAltPosRemuAA As Integer
        Public Property _ValorMesAltPosRemunAA As Double
        ''' <summary>
        ''' The month counts used for IRS are integers. _TipoTaxaAplicadaIRSRetroativos holds the
        ''' kind of rate as a number that starts at 0.
        ''' </summary>
        Public Property _NumeroMesesIRSAA As Integer
        Public Property _NumeroMesesIRSAltPosAA As Integer
        Public Property _TipoTaxaAplicadaIRSRetroativos As Integer

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>The absences of one type discounted from the base pay.</summary>
    Public Class DTOVencBaseTipoFalta

        ''' <summary>
        ''' All the absences of one type are grouped here: Tipo_Falta is the type key, and
        ''' Nome_TipoFalta its name, which starts empty.
        ''' </summary>
        Public Property Tipo_Falta As Integer
        Public Property Nome_TipoFalta As String = ""
        ''' <summary>
        ''' Days and tempos are separate Doubles, so one type can count whole days and shorter
        ''' periods at the same time, each with its own value and value of changes.
        ''' </summary>
        Public Property Numero_Dias As Double
        Public Property Numero_Tempos As Double
        Public Property Valor_Total As Double
        Public Property Valor_TotalAlteracoes As Double
        ''' <summary>
        ''' The three lists split this type's absences into justified, unjustified and strike. Each
        ''' one is created empty with the object, so it can be filled without a null check.
        ''' </summary>
        Public Property ListaFaltas_Justificadas As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        Public Property ListaFaltas_Injustificadas As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        Public Property ListaFaltas_Greve As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        ''' <summary>
        ''' The same four-figure pattern (days, tempos, value, value of changes) repeats for
        ''' part-time, for family assistance and for the DL14D form of family assistance. The
        ''' parental part-time group keeps days but no tempos.
        ''' </summary>
        Public Property _NumeroDiasParcial As Double
        Public Property _NumeroTemposParcial As Double
        Public Property _ValorParcial As Double
        Public Property _ValorAlteracoesParcial As Double
        Public Property _NumeroDiasAssistFamiliar As Double
        Public Property _NumeroTemposAssistFamiliar As Double
        Public Property _ValorAssistFamiliar As Double
        Public Property _ValorAlteracoesAssistFamiliar As Double
        Public Property _NumeroDiasAssistFamiliar_DL14D As Double
        Public Property _NumeroTemposAssistFamiliar_DL14D As Double
        Public Property _ValorAssistFamiliar_DL14D As Double
        Public Property _ValorAlteracoesAssistFamiliar_DL14D As Double
        Public Property _NumeroDiasParentTempParcial As Double
        Public Property _ValorParentTempParcial As Double
        Public Property _ValorAlteracoesParentTempParcial As Double

    End Class

End Namespace

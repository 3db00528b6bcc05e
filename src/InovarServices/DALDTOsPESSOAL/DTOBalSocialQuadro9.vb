Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Social balance table 9: staff who left in the year, by reason and sex.</summary>
    Public Class DTOBalSocialQuadro9
        Inherits DTOMapaPorCategoria
        ''' <summary>
        ''' There are fourteen exit reasons, each a pair of counts for men (_M) and women (_F),
        ''' giving 28 Integers on top of the category row from DTOMapaPorCategoria.
        ''' </summary>
        Public Property Morte_M As Integer
        Public Property Morte_F As Integer
        Public Property Caducidade_M As Integer
        Public Property Caducidade_F As Integer
        Public Property Reforma_M As Integer
        Public Property Reforma_F As Integer
        Public Property Idade_M As Integer
        Public Property Idade_F As Integer
        Public Property Conclusao_M As Integer
        Public Property Conclusao_F As Integer
        Public Property Revogacao_M As Integer
        Public Property Revogacao_F As Integer
        Public Property Resolucao_M As Integer
        Public Property Resolucao_F As Integer
        Public Property Denuncia_M As Integer
        Public Property Denuncia_F As Integer
        ''' <summary>
        ''' Despedimento, Extincao and Coletivo are separate pairs, so each counts only its own
        ''' reason and the three are not added together anywhere here.
        ''' </summary>
        Public Property Despedimento_M As Integer
        Public Property Despedimento_F As Integer
        Public Property Extincao_M As Integer
        Public Property Extincao_F As Integer
        Public Property Coletivo_M As Integer
        Public Property Coletivo_F As Integer
        Public Property Cedencia_M As Integer
        Public Property Cedencia_F As Integer
        Public Property Mobilidade_M As Integer
        Public Property Mobilidade_F As Integer
        ''' <summary>
        ''' Outras is the last pair, for the reasons not listed above; the total of a row's leavers
        ''' is the sum of all 28 counts.
        ''' </summary>
        Public Property Outras_M As Integer
        Public Property Outras_F As Integer
    End Class

End Namespace

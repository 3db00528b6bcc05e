Namespace Global.InovarServices.DALDTOs

    ''' <summary>The cessation of functions of a staff record: a reason (FK_MotivoCessacaoFuncao) and its date, or the older per-reason dates.</summary>
    Public Class DTODadosFuncCessacaoFuncoes
        ''' <summary>
        ''' Every date here is text starting as "", so a missing date reads as an empty string and
        ''' is never parsed by this class.
        ''' </summary>
        Public Property DataTermoContrato As String = ""
        Public Property TermoContratoDR As String = ""
        Public Property ExoneracaoDR As String = ""
        Public Property DataExoneracao As String = ""
        Public Property AposentacaoDR As String = ""
        Public Property DataAposentaco As String = ""
        Public Property DataLimiteIdade As String = ""
        Public Property DataFalecimento As String = ""
        ''' <summary>
        ''' An integer key of the cessation reason, 0 when none is set. Nothing here checks it
        ''' against the older per-reason dates above.
        ''' </summary>
        Public Property FK_MotivoCessacaoFuncao As Integer
        Public Property Data_CessacaoFuncao As String = ""
        ''' <summary>
        ''' _SemCessacao is stored next to the reason and dates, but nothing in this class clears
        ''' them when it is True.
        ''' </summary>
        Public Property _SemCessacao As Boolean
        Public Property _DescricaoCessacaoFuncoes As String = ""
        Public Sub New()
        End Sub

        ''' <summary>The order of TabDadosProfissionais.SaveCessacao.</summary>
        Public Sub New(DataTermoContrato As String, TermoContratoDR As String, ExoneracaoDR As String, DataExoneracao As String, AposentacaoDR As String,
                       DataAposentaco As String, DataLimiteIdade As String, DataFalecimento As String, FK_MotivoCessacaoFuncao As Integer,
                       Data_CessacaoFuncao As String, SemCessacao As Boolean, DescricaoCessacaoFuncoes As String)
            ' The constructor takes twelve values by position in declaration order. Ten of them
            ' are String, so two swapped dates still compile and end up in each other's places.
            Me.DataTermoContrato = DataTermoContrato : Me.TermoContratoDR = TermoContratoDR : Me.ExoneracaoDR = ExoneracaoDR
            Me.DataExoneracao = DataExoneracao : Me.AposentacaoDR = AposentacaoDR : Me.DataAposentaco = DataAposentaco
            Me.DataLimiteIdade = DataLimiteIdade : Me.DataFalecimento = DataFalecimento : Me.FK_MotivoCessacaoFuncao = FK_MotivoCessacaoFuncao
            Me.Data_CessacaoFuncao = Data_CessacaoFuncao : _SemCessacao = SemCessacao : _DescricaoCessacaoFuncoes = DescricaoCessacaoFuncoes
        End Sub
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>An observed lesson of a teacher (table PessoalAulasObservadas): the date, the step it counts for, or the exemption, and its document.</summary>
    Public Class DTOPessoalAvalDesempAulasObs
        Public Property _PKPessoalAulaOBS As Integer
        Public Property _DataObservacao As Date = Date.Today
        Public Property _EscalaoObservacao As Integer
        Public Property _MobilizaEscalaoObservacao As Integer
        Public Property _DispensadoObservacao As Boolean
        Public Property _DataDispensado As String = ""
        Public Property _OutrasObservacoes As String = ""
        Public Property _AnexoAulas As New DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo(-1, "", Nothing)
    End Class

End Namespace

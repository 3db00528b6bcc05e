Namespace Global.InovarServices.DALDTOs

    ''' <summary>An observed lesson of a staff member (table PessoalAulasObservadas).</summary>
    Public Class DTOPessoalAvalDesempAulasObs
        Public Property _PKPessoalAulaOBS As Integer
        Public Property _DataObservacao As String = ""
        Public Property _EscalaoObservacao As String = ""
        Public Property _MobilizaEscalaoObservacao As Boolean
        Public Property _DispensadoObservacao As Boolean
        Public Property _DataDispensado As String = ""
        Public Property _OutrasObservacoes As String = ""
        Public Property _AnexoAulas As Object
    End Class

End Namespace

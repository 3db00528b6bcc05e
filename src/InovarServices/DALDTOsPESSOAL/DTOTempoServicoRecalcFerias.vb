Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A person's holiday days of the service-time record, as saved (…Atual) and as recalculated (…Recalc).</summary>
    Public Class DTOTempoServicoRecalcFerias
        ''' <summary>
        ''' Key of the staff record the counts belong to; the process number, name, teaching flag
        ''' and bond name that follow identify that person.
        ''' </summary>
        Public Property _FKPessoal As Integer
        Public Property _NumProcesso As Integer
        Public Property _Nome As String
        Public Property _Docente As Boolean
        Public Property _NomeVinculo As String
        Public Property _JaCorreuAuxilio As Boolean
        Public Property _Recalculou As Boolean
        ''' <summary>
        ''' Each …Atual count pairs with the …Recalc count of the same name, so comparing the two
        ''' shows what recalculating would change.
        ''' </summary>
        Public Property _FeriasConcedidasAtual As Integer
        Public Property _FeriasAcumuladasAtual As Integer
        Public Property _FeriasGozadasAtual As Integer
        Public Property _FeriasFaltasAtual As Integer
        Public Property _FeriasConcedidasRecalc As Integer
        Public Property _FeriasAcumuladasRecalc As Integer
        Public Property _FeriasGozadasRecalc As Integer
        Public Property _FeriasFaltasRecalc As Integer
    End Class

End Namespace

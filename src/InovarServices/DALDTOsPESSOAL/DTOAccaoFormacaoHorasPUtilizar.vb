Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A training action whose hours still to use (for progression) disagree with its hours and their use per step.</summary>
    Public Class DTOAccaoFormacaoHorasPUtilizar
        Public Property _PKRegBioAccaoFormacao As Integer
        Public Property _Processo As Integer
        Public Property _Nome As String = ""
        Public Property _AnoFormacao As String = ""
        Public Property _Formacao As String = ""
        Public Property _Horas As Double
        Public Property _HorasEscalao As Double
        Public Property _HorasPorUtilizar As Double
        Public Property _HorasCorretas As Double
    End Class

End Namespace

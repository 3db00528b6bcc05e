Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A day and its hours of night work of a municipal worker.</summary>
    Public Class DTOMunicipioTrabalhoNoturno
        Public Property _Data As String = ""
        Public Property _Horas As Double

        ''' <summary>The three numbers the callers pass (as 0) before the day are read by nothing.</summary>
        Public Sub New(Outro1 As Integer, Outro2 As Integer, Outro3 As Integer, Data As String, Horas As Double)
            _Data = Data : _Horas = Horas
        End Sub
    End Class

End Namespace

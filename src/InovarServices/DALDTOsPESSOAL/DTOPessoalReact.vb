Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member assigned to a React axis in a school year: the hours credited and the hours of each month (September to August), and their dates in the year.</summary>
    Public Class DTOPessoalReact
        Public Property _PKPessoalReact As Integer
        Public Property _FKPessoal As Integer
        Public Property _Processo As Integer
        Public Property _Nome As String = ""
        Public Property _Docente As String = ""
        Public Property _TotalHoras As Double
        Public Property _Setembro As Double
        Public Property _Outubro As Double
        Public Property _Novembro As Double
        Public Property _Dezembro As Double
        Public Property _Janeiro As Double
        Public Property _Fevereiro As Double
        Public Property _Marco As Double
        Public Property _Abril As Double
        Public Property _Maio As Double
        Public Property _Junho As Double
        Public Property _Julho As Double
        Public Property _Agosto As Double
        ''' <summary>When they started in the year (1900 when before it), and when they left (1900 when still in functions).</summary>
        Public Property _DataInicioRB As Date = New Date(1900, 1, 1)
        Public Property _DataFimRB As Date = New Date(1900, 1, 1)
    End Class

End Namespace

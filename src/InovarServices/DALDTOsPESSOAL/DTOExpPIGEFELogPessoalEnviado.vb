Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member in an IGEFE export: which of the month's files carried them, and the school unit (UO) responsible.</summary>
    Public Class DTOExpPIGEFELogPessoalEnviado
        Public Property _FKPessoal As Integer
        Public Property _Processo As Integer
        Public Property _Nome As String = ""
        Public Property _Docente As Boolean
        Public Property _CodUOResponsavel As String = ""
        Public Property _FichPessoal As Boolean
        Public Property _FichFaltas As Boolean
        Public Property _FichVencimentos As Boolean
        Public Property _FichTempoServico As Boolean
        Public Property _FichCessacao As Boolean
    End Class

End Namespace

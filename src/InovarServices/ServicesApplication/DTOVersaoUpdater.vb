Namespace Global.InovarServices.ServicesApplication

    ''' <summary>The version offered for update: its text, its digits joined as a number (4.12.7 gives 4127), the history link and, when it could not be read, the error.</summary>
    Public Class DTOVersaoUpdater
        Public Property _Versao As String = ""
        Public Property _VersaoNumerico As Long
        Public Property _UrlLOG As String = ""
        Public Property _Erro As String = ""
    End Class

End Namespace

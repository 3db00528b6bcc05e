Namespace Global.InovarServices.API.SIGEWeb.Models

    ''' <summary>An access of the school's access control (SIGE): when, at which access point, and in which direction.</summary>
    Public Class ApiSigeAssiduidade
        Public Property Data As Date
        Public Property PontoAcesso As String = ""
        Public Property Sentido As String = ""
    End Class

End Namespace

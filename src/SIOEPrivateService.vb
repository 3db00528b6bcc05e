' Creates a SubmitFichaTrabalhadorRequest per instance; Import and the constructor run no
' statements.
Imports Pessoal.SIOEWebService

Public Class SIOEPrivateService

    Const clientKey As String = ""

    Dim client As New Pessoal.SIOEWebService.SubmitFichaTrabalhadorRequest

    Sub Import()

    End Sub

    Sub New()

    End Sub

End Class

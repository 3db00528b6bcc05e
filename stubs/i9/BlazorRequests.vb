' Stand-in for the shared web UI library's page requests (i9.API.InovarPessoal.BlazorRequests): names the page of the separate web application a dialog opens.
Namespace Global.i9.API.InovarPessoal.BlazorRequests

    ''' <summary>A page of the separate web application.</summary>
    Public Class BlazorRequest
        Public ReadOnly Property Pagina As String
        Public Sub New(pagina As String)
            Me.Pagina = pagina
        End Sub
    End Class

    Public NotInheritable Class Navigator
        ''' <summary>The page of the SIOE parish correspondences.</summary>
        Public Shared Function SIOEFreguesias() As BlazorRequest
            Return New BlazorRequest("SIOEFreguesias")
        End Function
    End Class

End Namespace

Imports Nancy
Imports Nancy.Security

Namespace WebAPI

    ''' <summary>A module whose routes answer only a request that the bootstrapper's authentication gave an identity (401 otherwise).</summary>
    Public MustInherit Class SecuredModule
        Inherits NancyModule

        Protected Sub New(modulePath As String)
            MyBase.New(modulePath)
            Me.RequiresAuthentication()
        End Sub
    End Class

End Namespace

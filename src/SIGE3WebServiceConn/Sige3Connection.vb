Namespace SIGE3WebServiceConn

    ''' <summary>The session's open connection to the SIGE 3 web service (the address in the settings, UserHelper.WebServiceSIGE3); closed when the address changes.</summary>
    Public Class Sige3Connection

        ''' <summary>Forgets the session's connection (its address and sign-in), so the next call opens one to the new address.</summary>
        Public Sub CloseConnection()
            If System.Web.HttpContext.Current IsNot Nothing AndAlso System.Web.HttpContext.Current.Session IsNot Nothing Then
                System.Web.HttpContext.Current.Session.Remove("SIGE3_Connection")
            End If
        End Sub

    End Class

End Namespace

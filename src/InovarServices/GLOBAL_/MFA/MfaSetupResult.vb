Namespace Global.InovarServices.GLOBAL_.MFA

    ''' <summary>The outcome of a user's second-factor set-up, handed to the caller's continuation.</summary>
    Public Class MfaSetupResult
    End Class

End Namespace

Imports System.Web.Security

Namespace Global.InovarServices

    ''' <summary>The program's users through the membership provider named in its settings.</summary>
    Public NotInheritable Class InovarMembership

        ''' <summary>True when the users are the program's own (the Utilizadores database), not a directory's.</summary>
        Public Shared ReadOnly Property IsProviderInovar As Boolean
            Get
                Return TypeOf Membership.Provider Is InovarDal.UtilizadoresMembershipProvider
            End Get
        End Property

        Public Shared Function GetUser(pkUtilizador As Integer) As MembershipUser
            Return Membership.GetUser(pkUtilizador, False)
        End Function

        ''' <summary>The key of the user with this login; 0 when there is none.</summary>
        Public Shared Function GetPkUtilizador(userName As String) As Integer
            Dim u = Membership.GetUser(userName, False)
            Return If(u Is Nothing, 0, CInt(u.ProviderUserKey))
        End Function

        Public Shared Function GetAllUsers() As MembershipUserCollection
            Return Membership.GetAllUsers()
        End Function

    End Class

End Namespace

Partial Public Class UserHelper

    ''' <summary>The school's municipality takes its files through its own platform (OAZ): the generic absences list is then hidden. False when unset.</summary>
    Public Shared Property Escola_MunicipioOAZ As Boolean
        Get
            Return If(SessionGet("current_Session_Escola_MunicipioOAZ"), False)
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_Escola_MunicipioOAZ") = value
        End Set
    End Property

End Class

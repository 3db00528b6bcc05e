Partial Public Class UserHelper

    ''' <summary>A school whose overtime columns are headed Luanda and Portugal instead of day and night (CtrConfHorasExtra). False when unset.</summary>
    Public Shared Property DordaNor As Boolean
        Get
            Return If(SessionGet("current_Session_DordaNor"), False)
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_DordaNor") = value
        End Set
    End Property

End Class

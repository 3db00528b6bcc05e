Partial Public Class UserHelper

    ''' <summary>The school is the private college whose own absence types (F001, F002) and lesson summaries apply. False when unset.</summary>
    Public Shared Property ColegioRalvoVanETelrenex As Boolean
        Get
            Return If(SessionGet("current_Session_ColegioRalvoVanETelrenex"), False)
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ColegioRalvoVanETelrenex") = value
        End Set
    End Property

End Class

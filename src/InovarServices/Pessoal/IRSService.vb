Namespace Global.InovarServices.Pessoal

    ''' <summary>The monthly IRS list's service; PE28 creates it and calls none of its members.</summary>
    Public Class IRSService
    End Class

End Namespace

Namespace Global.InovarServices.Pessoal

    ''' <summary>The program's licence as kept in the session (UserHelper.LicenciamentoDoProgramaWeb). No code reads a field of it.</summary>
    Public Class LicenseWeb
    End Class

End Namespace

' Stand-in for the shared core library's application list (InovarMais.Core.Shared.AppItem); 2 is the application id the program passes for itself.
Namespace Global.InovarMais.Core.Shared
    Public Enum AppItem
        Pessoal = 2
    End Enum
End Namespace

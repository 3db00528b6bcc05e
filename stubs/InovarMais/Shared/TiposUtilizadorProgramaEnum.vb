' Stand-in for the shared core library's list of the maker's programs (InovarMais.Core.Shared.TiposUtilizadorProgramaEnum), which the MFA profile screen is opened for: only the program the files name.
Namespace Global.InovarMais.Core.Shared

    Public Enum TiposUtilizadorProgramaEnum
        Inovar_Pessoal
    End Enum

End Namespace

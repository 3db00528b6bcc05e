Namespace Global.InovarServices.DALDTOsPESSOAL.Enum

    ''' <summary>The movement type of an ADM file line (JADM offers 0 and 9): 0 is the month's deduction, credited to the file's total; 9 returns one, so JFicheiroADM subtracts it.</summary>
    Public Enum TipoMovimento
        Credito = 0
        Debito = 9
    End Enum

End Namespace

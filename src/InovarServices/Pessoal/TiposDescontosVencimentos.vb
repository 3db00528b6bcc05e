Namespace Global.InovarServices.Pessoal

    ''' <summary>The types of deduction (Descontos.Tipo) the slips tell apart by name.</summary>
    Public Enum TiposDescontosVencimentos
        CPFAE = 7
    End Enum

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The kinds of error the payroll validator (MenuValidacao, TabValidacaoDadosFuncGeral, JDiferencaGuias) lists.
    ''' ValidacaoNN carries the number N, so "Validacao01 To Validacao92" spans them; the named kinds lie outside that range.</summary>
    Public Enum TipoErroValidacao
        Validacao01 = 1
        Validacao03 = 3
        Validacao06 = 6
        Validacao07 = 7
        Validacao08 = 8
        Validacao09 = 9
        Validacao10 = 10
        Validacao11 = 11
        Validacao12 = 12
        Validacao13 = 13
        Validacao14 = 14
        Validacao16 = 16
        Validacao17 = 17
        Validacao19 = 19
        Validacao20 = 20
        Validacao21 = 21
        Validacao22 = 22
        Validacao25 = 25
        Validacao26 = 26
        Validacao27 = 27
        Validacao34 = 34
        Validacao38 = 38
        Validacao40 = 40
        Validacao71 = 71
        Validacao72 = 72
        Validacao85 = 85
        Validacao91 = 91
        Validacao92 = 92
        TabelaVencimentos = 100
        NumeroFolha
        Abono62_11c
        Abono75_2a
        Abono75_2b
        Abono56_6c
        AbonoJovemDifNumero
        TotalRetroativoDifApurado
        TotalFonteFinanciamentoDifApurado
        AlteracaoVencimentoAposImpressaoGuiasOdisseia
    End Enum

End Namespace

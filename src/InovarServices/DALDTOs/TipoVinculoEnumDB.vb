Namespace Global.InovarServices.DALDTOs

    ''' <summary>The fixed-term links of Pessoal.Vinculo: public-service contract for a fixed term, and fixed-term contract with a set end.</summary>
    Public Enum TipoVinculoEnumDB
        CTFPPrazoDeterminado = 3
        ContComTerPed = 4
    End Enum

End Namespace

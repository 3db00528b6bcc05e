Namespace Global.InovarServices.DALDTOs

    ''' <summary>One salary of one person for a year, month and funding source: the person's data, the allowances and deductions, and the detail behind each allowance type.</summary>
    Public Class DTOVencimento

        ''' <summary>
        ''' Every part is created together with the salary. A new DTOVencimento therefore has empty
        ''' lists and zeroed detail objects for each allowance type, and these can be filled in any
        ''' order without null checks.
        ''' </summary>
        Public Property Vencimentos_DadosFunc As DTOVencimentosDadosFunc = New DTOVencimentosDadosFunc
        ''' <summary>
        ''' The allowance and deduction lists are the flat lines of the salary; the typed properties
        ''' below hold the calculation detail behind those lines.
        ''' </summary>
        Public Property Vencimentos_Abonos As List(Of DTOVencimentoAbono) = New List(Of DTOVencimentoAbono)
        Public Property Vencimentos_Descontos As List(Of DTOVencimentoDesconto) = New List(Of DTOVencimentoDesconto)
        Public Property Vencimento_RubricaPrincipal As DTOVencRubricaPrincipal = New DTOVencRubricaPrincipal
        Public Property Vencimento_SubRefeicao As DTOVencSubsidioRefeicao = New DTOVencSubsidioRefeicao
        Public Property Vencimento_SFN As DTOVencSFN = New DTOVencSFN
        Public Property Vencimento_Doenca As DTOVencDoenca = New DTOVencDoenca
        Public Property Vencimento_SubFamiliar As DTOVencSubsidioFamiliar = New DTOVencSubsidioFamiliar
        Public Property Vencimento_HorasExtra As DTOVencHoraExtraordinaria = New DTOVencHoraExtraordinaria
        Public Property Vencimento_AbonoFalhas As DTOVencAbonoFalhas = New DTOVencAbonoFalhas
        Public Property Vencimento_TrabalhoNoct As DTOVencTrabalhoNocturno = New DTOVencTrabalhoNocturno
        Public Property Vencimento_CessacaoFunc As DTOVencCessacaoFuncoes = New DTOVencCessacaoFuncoes
        ''' <summary>
        ''' Several different allowances reuse DTOVencAbonoSimples, each as its own instance, so
        ''' writing Valor_Fixo on one never changes another.
        ''' </summary>
        Public Property Vencimento_OutrosAbonos As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property Vencimento_BolsaEstudo As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property Vencimento_PrestFamiliares As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property Vencimento_OutrasPensoes As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property Vencimento_PremioDesemp As DTOVencAbonoSimples = New DTOVencAbonoSimples
        ''' <summary>
        ''' Gratificacao and Suplemento share the DTOVencGratificacaoSuplemento shape but are
        ''' separate objects, each with its own Valor_Abono, Valor_Fixo and Valor_FixoR.
        ''' </summary>
        Public Property Vencimento_Gratificacao As DTOVencGratificacaoSuplemento = New DTOVencGratificacaoSuplemento
        Public Property Vencimento_Suplemento As DTOVencGratificacaoSuplemento = New DTOVencGratificacaoSuplemento
        Public Property Vencimento_Parentalidade As DTOVencParentalidade = New DTOVencParentalidade
        Public Property Vencimento_Acidentes As DTOVencAcidenteTrabalho = New DTOVencAcidenteTrabalho
        ''' <summary>
        ''' The underscore-named properties carry on the same pattern for further allowance types,
        ''' each with its own freshly created object.
        ''' </summary>
        Public Property _VencimentoSubDesemprego As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoAjudasCusto As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoAjudasCustoExames As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoSubResidencia As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoSubTurno As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoSubIsencaoHor As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoSubRepresentacao As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoOrgaoSocial As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoColaboracaoTecnica As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencimentoApoioExtraord As DTOVencGratificacaoSuplemento = New DTOVencGratificacaoSuplemento
        Public Property _VencimentoAcrescRemun As DTOVencGratificacaoSuplemento = New DTOVencGratificacaoSuplemento
        ''' <summary>
        ''' Generic allowances are keyed by a string in a dictionary that starts empty. Calling Add
        ''' with a key that is already there throws, while setting through the indexer replaces the
        ''' entry. Keys are compared with the default, case-sensitive string comparer.
        ''' </summary>
        Public Property _VencimentoAbonosGenericos As Dictionary(Of String, DTOVencAbonoGenerico) = New Dictionary(Of String, DTOVencAbonoGenerico)
        Public Property _VencimentoBolsaEstagio As DTOVencAbonoSimples = New DTOVencAbonoSimples
        Public Property _VencAcrescRemunProfOrient As DTOVencGratificacaoSuplemento = New DTOVencGratificacaoSuplemento

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOs

    ''' <summary>The fiscal and bank part of a staff record (TabFiscal).</summary>
    Public Class DTODadosFuncFiscaisBancarios
        Public Property NumContribuinte As String = ""
        Public Property NIB As String = ""
        Public Property IBAN As String = ""
        Public Property Codigo_SWIFT As String = ""
        Public Property NumeroSS_DescontaCGA As String = ""
        Public Property TipoRendimento_IRS As String = ""
        Public Property TaxaIRS As Double
        Public Property Isento_IRS As Boolean
        Public Property TitularesIRS As Integer
        Public Property TotalDependentes As Integer
        Public Property DependentesDeficientes As Integer
        Public Property DeclaranteDeficiente As Boolean
        Public Property DescontoEntidade_CGA As Double
        Public Property DescontoEntidade_SS As Double
        Public Property AbonadoPorEstaEscola As Boolean
        Public Property DTO_SubRefDiasSemana As DTOPessoalDiasSemanaSubRef
        Public Property _BICSWIFTMultiMoeda As String = ""
        Public Property _ConjugueDeficiente As Boolean
        Public Property _GrauIncapacidade As Double
        Public Property _IBANMultiMoeda As String = ""
        Public Property _IRSAdicionalParcAbater As Double
        Public Property _IRSArt12A As Boolean
        Public Property _IRSReducaoJovem As Boolean
        Public Property _IRSReducaoJovemValor As Double
        Public Property _IRSReduzTaxaCreditoHabit As Boolean
        Public Property _NIFMultiMoeda As String = ""
        Public Property _RecebeSubFeriasEmMultiMoeda As Boolean
        Public Property _RecebeSubNatalEmMultiMoeda As Boolean
        Public Property _SFNDuodecimos As Boolean
        Public Property _TabelaOrigemIRS As Integer
        Public Property _TipoVencimentoMultimoeda As Integer
        Public Property _VencimentoBaseParaVencExtra As Double
    End Class

End Namespace

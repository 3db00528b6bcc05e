Namespace Global.InovarServices.DALDTOs

    ''' <summary>The fiscal and bank part of a staff record (TabFiscal).</summary>
    Public Class DTODadosFuncFiscaisBancarios
        ''' <summary>
        ''' The tax number and bank identifiers are text starting as "", so they keep any leading
        ''' zeros and are not validated here.
        ''' </summary>
        Public Property NumContribuinte As String = ""
        Public Property NIB As String = ""
        Public Property IBAN As String = ""
        Public Property Codigo_SWIFT As String = ""
        Public Property NumeroSS_DescontaCGA As String = ""
        Public Property TipoRendimento_IRS As String = ""
        ''' <summary>
        ''' The IRS rate is a Double, alongside the separate Isento_IRS flag; nothing here zeroes
        ''' the rate when the exemption is set.
        ''' </summary>
        Public Property TaxaIRS As Double
        Public Property Isento_IRS As Boolean
        Public Property TitularesIRS As Integer
        Public Property TotalDependentes As Integer
        Public Property DependentesDeficientes As Integer
        Public Property DeclaranteDeficiente As Boolean
        Public Property DescontoEntidade_CGA As Double
        Public Property DescontoEntidade_SS As Double
        Public Property AbonadoPorEstaEscola As Boolean
        ''' <summary>
        ''' A nested object that only the full constructor fills; with the empty constructor it
        ''' stays Nothing.
        ''' </summary>
        Public Property DTO_SubRefDiasSemana As DTOPessoalDiasSemanaSubRef
        Public Property _BICSWIFTMultiMoeda As String = ""
        Public Property _ConjugueDeficiente As Boolean
        ''' <summary>
        ''' _GrauIncapacidade is nullable, so Nothing can stand for no degree, and the empty
        ''' constructor leaves it Nothing. The full constructor takes a plain Integer, though, so an
        ''' object built that way always holds a number here.
        ''' </summary>
        Public Property _GrauIncapacidade As Integer?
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
        Public Property _TipoVencimentoMultimoeda As String = ""
        Public Property _VencimentoBaseParaVencExtra As Double
        ''' <summary>
        ''' Declared last, but the constructor takes it thirteenth, between TipoRendimento_IRS and
        ''' DescontoEntidade_CGA.
        ''' </summary>
        Public Property _RecebeSS As Boolean

        ''' <summary>
        ''' Leaves text "", numbers 0, flags False, and both _GrauIncapacidade and
        ''' DTO_SubRefDiasSemana as Nothing.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of TabFiscal.DevolveDadosBancarios.</summary>
        Public Sub New(NumContribuinte As String, NIB As String, IBAN As String, Codigo_SWIFT As String, AbonadoPorEstaEscola As Boolean,
                       DeclaranteDeficiente As Boolean, TotalDependentes As Integer, DependentesDeficientes As Integer, TitularesIRS As Integer,
                       TaxaIRS As Double, Isento_IRS As Boolean, TipoRendimento_IRS As String, RecebeSS As Boolean, DescontoEntidade_CGA As Double,
                       DescontoEntidade_SS As Double, NumeroSS_DescontaCGA As String, DTO_SubRefDiasSemana As DTOPessoalDiasSemanaSubRef,
                       IBANMultiMoeda As String, BICSWIFTMultiMoeda As String, NIFMultiMoeda As String, SFNDuodecimos As Boolean,
                       RecebeSubFeriasEmMultiMoeda As Boolean, RecebeSubNatalEmMultiMoeda As Boolean, IRSArt12A As Boolean, IRSReduzTaxaCreditoHabit As Boolean,
                       IRSReducaoJovem As Boolean, IRSReducaoJovemValor As Double, IRSAdicionalParcAbater As Double, ConjugueDeficiente As Boolean,
                       TipoVencimentoMultimoeda As String, VencimentoBaseParaVencExtra As Double, GrauIncapacidade As Integer, TabelaOrigemIRS As Integer)
            ' The constructor takes 33 values by position, and its order differs from the
            ' declaration order. For example, AbonadoPorEstaEscola comes fifth, right after
            ' Codigo_SWIFT. Callers must follow the parameter list, not the property list; many
            ' arguments share types (Boolean, Double, String), so a swap still compiles.
            Me.NumContribuinte = NumContribuinte : Me.NIB = NIB : Me.IBAN = IBAN : Me.Codigo_SWIFT = Codigo_SWIFT : Me.AbonadoPorEstaEscola = AbonadoPorEstaEscola
            Me.DeclaranteDeficiente = DeclaranteDeficiente : Me.TotalDependentes = TotalDependentes : Me.DependentesDeficientes = DependentesDeficientes
            Me.TitularesIRS = TitularesIRS : Me.TaxaIRS = TaxaIRS : Me.Isento_IRS = Isento_IRS : Me.TipoRendimento_IRS = TipoRendimento_IRS : _RecebeSS = RecebeSS
            Me.DescontoEntidade_CGA = DescontoEntidade_CGA : Me.DescontoEntidade_SS = DescontoEntidade_SS : Me.NumeroSS_DescontaCGA = NumeroSS_DescontaCGA
            Me.DTO_SubRefDiasSemana = DTO_SubRefDiasSemana : _IBANMultiMoeda = IBANMultiMoeda : _BICSWIFTMultiMoeda = BICSWIFTMultiMoeda : _NIFMultiMoeda = NIFMultiMoeda
            _SFNDuodecimos = SFNDuodecimos : _RecebeSubFeriasEmMultiMoeda = RecebeSubFeriasEmMultiMoeda : _RecebeSubNatalEmMultiMoeda = RecebeSubNatalEmMultiMoeda
            _IRSArt12A = IRSArt12A : _IRSReduzTaxaCreditoHabit = IRSReduzTaxaCreditoHabit : _IRSReducaoJovem = IRSReducaoJovem : _IRSReducaoJovemValor = IRSReducaoJovemValor
            _IRSAdicionalParcAbater = IRSAdicionalParcAbater : _ConjugueDeficiente = ConjugueDeficiente : _TipoVencimentoMultimoeda = TipoVencimentoMultimoeda
            ' The Integer argument GrauIncapacidade widens to Integer? here, so this assignment
            ' never stores Nothing.
            _VencimentoBaseParaVencExtra = VencimentoBaseParaVencExtra : _GrauIncapacidade = GrauIncapacidade : _TabelaOrigemIRS = TabelaOrigemIRS
        End Sub
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One worker's line of the month's INSS file (multi-currency schools): pay, holiday pay, commissions/bonuses, days, event, and the worker's and employer's contributions.</summary>
    Public Class DTOLinhaFicheiroINSS

        ''' <summary>
        ''' Leaves every property at its declared default, such as "" for the texts and "0" for
        ''' _TipoEvento.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters do not follow the property order: NumeroDias comes before
        ''' NomeBeneficiario, and CategoriaProfissional comes after RegistoManual. Callers passing
        ''' arguments by position must follow this list.
        ''' </summary>
        Public Sub New(PKLinhaFicheiroINSS As Integer, PKFicheiroINSS As Integer, FKPessoal As Integer, NumeroProcesso As Integer, NumeroDias As Integer, NomeBeneficiario As String,
                       NumeroINSS As String, ValorRemuneracao As Double, ValorSubFerias As Double, ValorComissaoBonus As Double, ValorTotal As Double, TipoEvento As String, DataEvento As String,
                       DescricaoEvento As String, Observacoes As String, RegistoManual As Boolean, CategoriaProfissional As String, ValorDescontoFuncionario As Double,
                       ValorDescontoEntidade As Double, TaxaFuncionario As Double, TaxaEntidade As Double)
            ' All 21 properties are assigned here, so each declared default is replaced. Passing
            ' Nothing for a String parameter leaves that property Nothing instead of "".
            _PKLinhaFicheiroINSS = PKLinhaFicheiroINSS : _PKFicheiroINSS = PKFicheiroINSS : _FKPessoal = FKPessoal : _NumeroProcesso = NumeroProcesso : _NumeroDias = NumeroDias
            _NomeBeneficiario = NomeBeneficiario : _NumeroINSS = NumeroINSS : _ValorRemuneracao = ValorRemuneracao : _ValorSubFerias = ValorSubFerias : _ValorComissaoBonus = ValorComissaoBonus
            _ValorTotal = ValorTotal : _TipoEvento = TipoEvento : _DataEvento = DataEvento : _DescricaoEvento = DescricaoEvento : _Observacoes = Observacoes : _RegistoManual = RegistoManual
            _CategoriaProfissional = CategoriaProfissional : _ValorDescontoFuncionario = ValorDescontoFuncionario : _ValorDescontoEntidade = ValorDescontoEntidade
            _TaxaFuncionario = TaxaFuncionario : _TaxaEntidade = TaxaEntidade
        End Sub

        Public Property _PKLinhaFicheiroINSS As Integer
        Public Property _PKFicheiroINSS As Integer
        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        ''' <summary>
        ''' The day count is a separate field. The class does not derive it from _DataEvento or from
        ''' any amount.
        ''' </summary>
        Public Property _NumeroDias As Integer
        Public Property _NomeBeneficiario As String = ""
        Public Property _NumeroINSS As String = ""
        Public Property _ValorRemuneracao As Double
        Public Property _ValorSubFerias As Double
        Public Property _ValorComissaoBonus As Double
        ''' <summary>
        ''' The total is taken as given. The class never adds it up from pay, holiday pay and
        ''' commissions/bonuses, so a change to one of them leaves it stale until a caller
        ''' recomputes it.
        ''' </summary>
        Public Property _ValorTotal As Double
        ''' <summary>
        ''' The event type is text, and it starts as "0" rather than "" when the parameterless
        ''' constructor is used.
        ''' </summary>
        Public Property _TipoEvento As String = "0"
        ''' <summary>
        ''' The event date is kept as a String, so no date check happens at this level.
        ''' </summary>
        Public Property _DataEvento As String = ""
        Public Property _DescricaoEvento As String = ""
        Public Property _Observacoes As String = ""
        Public Property _RegistoManual As Boolean
        Public Property _CategoriaProfissional As String = ""
        ''' <summary>
        ''' The worker's and employer's contributions are stored next to their rates. Nothing here
        ''' multiplies a rate by the pay, so amount and rate can disagree if only one is updated.
        ''' </summary>
        Public Property _ValorDescontoFuncionario As Double
        Public Property _ValorDescontoEntidade As Double
        Public Property _TaxaFuncionario As Double
        Public Property _TaxaEntidade As Double

    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One beneficiary's line of the month's ADM file: pay and deduction by funding source, with the beneficiary's numbers.</summary>
    Public Class DTOLinhaFicheiroADM

        ''' <summary>
        ''' Zero stands for a line not yet saved, since Integer defaults to 0 and nothing here sets
        ''' the key.
        ''' </summary>
        Public Property _PKLinhaFicheiroADM As Integer
        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _NomeBeneficiario As String = ""
        Public Property _NIFBeneficiario As String = ""
        Public Property _NISSBeneficiario As String = ""
        Public Property _NCGABeneficiario As String = ""
        Public Property _NUBBeneficiario As String = ""
        ''' <summary>
        ''' The reporting year and month are held together as one String, not as the two Integers
        ''' the parent file uses.
        ''' </summary>
        Public Property _AnoMesReporte As String = ""
        Public Property _TipoMovimento As Integer
        Public Property _TipoTransferencia As Integer
        Public Property _NIPCTransferencia As String = ""
        Public Property _DataTransferencia As String = ""
        Public Property _FonteFinanciamento As String = ""
        ''' <summary>
        ''' Pay is kept per classification 111, 123 and 242, with _RemuneracaoFinal as a separate
        ''' value; the class never derives the final value from the three, so whoever fills the line
        ''' sets each one.
        ''' </summary>
        Public Property _Remun111Valor As Double
        Public Property _Remun123Valor As Double
        Public Property _Remun242Valor As Double
        Public Property _RemuneracaoFinal As Double
        ''' <summary>
        ''' The deductions follow the same layout as the pay, with _DescontoFinal set apart from the
        ''' three.
        ''' </summary>
        Public Property _Desconto111Valor As Double
        Public Property _Desconto123Valor As Double
        Public Property _Desconto242Valor As Double
        Public Property _DescontoFinal As Double
        Public Property _TaxaBeneficiario As Double
        ''' <summary>
        ''' Both flags start False and are only ever set from outside the class.
        ''' </summary>
        Public Property _AlteracaoManual As Boolean
        Public Property _RegistoManual As Boolean

    End Class

End Namespace

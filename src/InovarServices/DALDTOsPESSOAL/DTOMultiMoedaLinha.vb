Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One person's salary of a multi-currency month: base pay, subsidies and net pay in euros and in the other currency.</summary>
    Public Class DTOMultiMoedaLinha

        Public Property _PKMultiMoedaVecimentoLinha As Integer
        Public Property _Processo As Integer
        Public Property _NomeFuncionario As String = ""
        Public Property _Docente As Boolean
        ''' <summary>
        ''' This is the code of the other currency these amounts use. The exchange rate itself sits
        ''' on the parent DTOMultiMoeda.
        ''' </summary>
        Public Property _SiglaMoeda As String = ""
        ''' <summary>
        ''' The base pay is kept twice, as saved and as currently valued, so a caller can compare
        ''' them. The class sets neither from the other.
        ''' </summary>
        Public Property _VencimentoBase As Double
        Public Property _VencimentoBaseAtual As Double
        ''' <summary>
        ''' Euro amounts and other-currency amounts are separate fields, and no conversion by the
        ''' exchange rate happens here.
        ''' </summary>
        Public Property _ValorVencBaseEuro As Double
        Public Property _ValorVencimentoEuro As Double
        Public Property _ValorVencimentoOutraMoeda As Double
        Public Property _ValorSFNEuro As Double
        Public Property _ValorSFNOutraMoeda As Double
        Public Property _ValorAbonoOutraMoeda As Double
        Public Property _ValorDescontoOutraMoeda As Double
        ''' <summary>
        ''' Each reference value, for the salary and for the SFN subsidy, has its own type text.
        ''' </summary>
        Public Property _ValorReferencia As Double
        Public Property _ValorReferenciaSFN As Double
        Public Property _ValorReferenciaTipo As String = ""
        Public Property _ValorReferenciaTipoSFN As String = ""

    End Class

End Namespace

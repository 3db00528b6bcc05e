Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member's FSE03 cost line of a month: pay, Social Security/CGA, meal allowance, hourly cost, hours imputed and the accounting documents.</summary>
    Public Class DTOReactFSE03
        ''' <summary>
        ''' Zero marks a line not yet saved.
        ''' </summary>
        Public Property _PKPessoalReactFSE03 As Integer
        Public Property _FKPessoal As Integer
        Public Property _Nome As String = ""
        Public Property _NIF As String = ""
        Public Property _NISS As String = ""
        Public Property _NumeroCC As String = ""
        Public Property _Docente As Boolean
        ''' <summary>
        ''' The pay index is kept as a String, unlike the numeric amounts around it.
        ''' </summary>
        Public Property _IndiceVencimento As String = ""
        Public Property _Vencimento As Double
        Public Property _TotalReceberVencimento As Double
        ''' <summary>
        ''' Both the Social Security/CGA rate and its value are stored. The class does not compute
        ''' the value from the rate.
        ''' </summary>
        Public Property _TaxaSSCGA As Double
        Public Property _ValorSSCGA As Double
        ''' <summary>
        ''' The meal allowance is held per day, as a day count and as a total. Nothing here
        ''' multiplies the first two, so the total is whatever the filler sets.
        ''' </summary>
        Public Property _SubRefeicaoDia As Double
        Public Property _SubRefeicaoNumDias As Integer
        Public Property _SubRefeicaoTotal As Double
        ''' <summary>
        ''' The hour fields and _TotalImputado are stored as given. The class computes no hourly
        ''' cost or imputed amount.
        ''' </summary>
        Public Property _HorasVencimento As Double
        Public Property _CHPOPH As Double
        Public Property _HorasMensais As Double
        Public Property _TotalImputado As Double
        Public Property _Tipo As String = ""
        ''' <summary>
        ''' The accounting references and their dates are plain Strings, defaulting to "".
        ''' </summary>
        Public Property _ContaContabGeral As String = ""
        Public Property _NumLancContabGeral As String = ""
        Public Property _NDocComprovDespesa As String = ""
        Public Property _DataDocComprovDespesa As String = ""
        Public Property _TipoDocDespesa As String = ""
        Public Property _NDocComprovPagamento As String = ""
        Public Property _DataComprovPagamento As String = ""
        Public Property _TipoDocPagamento As String = ""
        ''' <summary>
        ''' This starts as "" and holds text only when the link to the accounting documents failed.
        ''' </summary>
        Public Property _ErroLigacaoContabilidade As String = ""
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>Whether a staff member receives the meal allowance in the school's other currency, and how much (Pessoal).</summary>
    Public Class DTOPessoalSubRefMultiMoeda
        Public Property _PKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Docente As Boolean
        Public Property _RecebeMultiMoeda As Boolean
        Public Property _ValorMultiMoeda As Double
    End Class

End Namespace

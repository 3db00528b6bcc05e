Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member's base pay in the month of the Ministry of Finance's collection, with career, category, pay position and level.</summary>
    Public Class DTOFinancasRemuneracao
        Public Property _PKPessoal As Integer
        Public Property _NumProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Nif As String = ""
        Public Property _Remuneracao As Double
        Public Property _Carreira As String = ""
        Public Property _Categoria As String = ""
        Public Property _Posicao As String = ""
        Public Property _Nivel As String = ""
        Public Property _Observacoes As String = ""
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member's performance ratings of 2011 to 2013 for the Ministry of Finance's collection (0 as key while unsaved).</summary>
    Public Class DTOFinancasDesempenho
        Public Property _PKFinancasDesempenho As Integer
        Public Property _PKPessoal As Integer
        Public Property _NumProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Nif As String = ""
        Public Property _Avaliacao2011 As String = ""
        Public Property _Avaliacao2012 As String = ""
        Public Property _Avaliacao2013 As String = ""
    End Class

End Namespace

Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A remuneration supplement of a staff member for the Ministry of Finance's collection (0 as key while unsaved).</summary>
    Public Class DTOFinancasSuplemento
        Public Property _PKExpMinSuplemento As Integer
        Public Property _PKPessoal As Integer
        Public Property _NumProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Nif As String = ""
        Public Property _DesignacaoSuplemento As String = ""
        Public Property _Frequencia As Integer
        Public Property _Montante As Double
        Public Property _TipoMovimento As String = "Fixo"
    End Class

End Namespace

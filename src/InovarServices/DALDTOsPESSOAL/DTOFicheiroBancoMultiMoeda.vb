Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The month's bank transfer file of a multi-currency school: the school's reference and account, the transfer day and the workers' lines.</summary>
    Public Class DTOFicheiroBancoMultiMoeda
        Public Property _PKFicheiroBanco As Integer
        Public Property _IDEscola As Integer
        Public Property _Ano As Integer
        Public Property _Mes As Integer
        Public Property _ReferenciaEscola As String = ""
        Public Property _IBANEscola As String = ""
        Public Property _SWIFTEscola As String = ""
        Public Property _DataTransferencia As String = ""
        Public Property _ListaVencimentos As New List(Of DTOLinhaFicheiroBancoMultiMoeda)
    End Class

End Namespace

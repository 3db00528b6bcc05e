Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The IGEFE SEPA export of a month: the school's code, account and reference, the transfer date, and the month's log.</summary>
    Public Class DTOExpIGEFESepa
        Public Property _PKExpIGEFESepa As Integer
        Public Property _CodigoEscola As String = ""
        Public Property _DataDR As Date = Date.Today
        Public Property _ReferenciaEscola As String = ""
        Public Property _Iban As String = ""
        Public Property _BicSwift As String = ""
        Public Property _LogExportacao As New List(Of DTOExpIGEFESepaLOG)
    End Class

End Namespace

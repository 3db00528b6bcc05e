Namespace Global.InovarServices.DALDTOs

    ''' <summary>A step (index) a performance evaluation lets the teacher move to, and from when.</summary>
    Public Class DTOPessoalAvalDesempenhoMobilizaEsc
        Public Property _EscalaoMobiliza As String = ""
        Public Property _DataEscalaoMobiliza As Date = Date.Today
    End Class

End Namespace

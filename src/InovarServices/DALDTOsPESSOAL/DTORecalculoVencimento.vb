Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A person's salary recalculation over some months; _FKVencimentoParaCorrigir is the salary the difference goes to (0: none to correct).</summary>
    Public Class DTORecalculoVencimento
        Public Property _Processo As Integer
        Public Property _Nome As String
        Public Property _Docente As String
        Public Property _FKVencimentoParaCorrigir As Integer
        Public Property _ListaMeses As New List(Of DTORecalculoVencimento_Mes)
    End Class

End Namespace

Namespace Global.InovarServices.Pessoal

    Partial Public Class ProgressaoCarreiraService

        ''' <summary>A December 2019 salary: the pay-position change item as saved and as recalculated now.</summary>
        Public Class DTOProgCarrVencDez
            Public _FKVencimento As Integer
            Public _Processo As Integer
            Public _Nome As String
            Public _FF As String
            Public _ValorGravado As Double
            Public _ValorRecalculado As Double
            Public _Valoralteracao As Double
        End Class

    End Class

End Namespace

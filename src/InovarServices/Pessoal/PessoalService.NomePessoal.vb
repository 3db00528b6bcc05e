Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The staff member's name; empty when there is no such record.</summary>
        Public Function GetNomePessoal(FK_Pessoal As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nome FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return If(dt.Rows.Count = 0, "", Texto(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The staff member's process number and name (0 and "" for an unknown key).</summary>
        Public Function GetNumeroProcessoNome(FKPessoal As Integer) As Tuple(Of Integer, String)
            ' IFNULL turns a null process number or name into 0 and "", so the casts on the last
            ' line never meet DBNull.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT IFNULL(Numproc, 0) AS Numproc, IFNULL(Nome, '') AS Nome FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FKPessoal))
            ' An unknown key finds no row and gives (0, "").
            If dt.Rows.Count = 0 Then Return Tuple.Create(0, "")
            ' Only the first row is read.
            Return Tuple.Create(CInt(dt.Rows(0)("Numproc")), CStr(dt.Rows(0)("Nome")))
        End Function

    End Class

End Namespace

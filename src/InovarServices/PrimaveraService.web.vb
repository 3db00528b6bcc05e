Imports InovarMais.Core

Namespace Global.InovarServices

    Partial Public Class PrimaveraService

        ''' <summary>
        ''' The month's payroll lines prepared for the Primavera ERP (table ExportaPrimavera), in line
        ''' order, for the caller whose key is the school's (Config.ChavePrimavera); any other key, or
        ''' none set, is refused.
        ''' </summary>
        Public Function DevolveDadosParaPrimavera(mes As Integer, ano As Integer, key As String) As List(Of Global.Pessoal.ExportaPrimavera)
            Dim chave = SQL.Q(SQL.BdItem.Pessoal, "SELECT ChavePrimavera FROM Config WHERE Pk_Config = 1")
            If String.IsNullOrEmpty(key) OrElse chave.Rows.Count = 0 OrElse IsDBNull(chave.Rows(0)(0)) OrElse CStr(chave.Rows(0)(0)) <> key Then
                Throw New UnauthorizedAccessException("Chave inválida.")
            End If
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ExportaPrimavera WHERE CDU_SIG_Ano = @ano AND CDU_SIG_mes = @mes ORDER BY CDU_SIG_Linha",
                           SQL.Parameter("ano", ano), SQL.Parameter("mes", mes))
            Dim lista As New List(Of Global.Pessoal.ExportaPrimavera)
            For Each r As DataRow In dt.Rows
                Dim linha As New Global.Pessoal.ExportaPrimavera
                For Each p In GetType(Global.Pessoal.ExportaPrimavera).GetProperties()
                    If dt.Columns.Contains(p.Name) AndAlso Not IsDBNull(r(p.Name)) Then p.SetValue(linha, Convert.ChangeType(r(p.Name), p.PropertyType))
                Next
                lista.Add(linha)
            Next
            Return lista
        End Function

    End Class

End Namespace

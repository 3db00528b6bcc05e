Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>For each staff key found: its NIF, identification number and name, in that order (the access log's data subjects).</summary>
        Public Function GetDadosIdentificacaoPessoal_NIF_BI_Nome(LPKPessoal As List(Of Integer)) As Dictionary(Of Integer, List(Of String))
            ' Keyed by staff key; a requested key with no Pessoal row gets no entry.
            Dim dic As New Dictionary(Of Integer, List(Of String))
            ' Returns the empty dictionary without querying, so the IN list below is never empty.
            If LPKPessoal Is Nothing OrElse LPKPessoal.Count = 0 Then Return dic
            ' Duplicates are dropped before the keys are joined into the IN list, e.g. {5, 5, 7}
            ' gives "IN (5,7)".
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(NumContribuinte, '') AS NIF, IFNULL(NumeroIdentificacao, '') AS BI, IFNULL(Nome, '') AS Nome FROM Pessoal WHERE PK_Pessoal IN (" &
                                                           String.Join(",", LPKPessoal.Distinct.Select(Function(pk) CInt(pk))) & ")").Rows
                ' Nulls are already turned into "" by IFNULL, so each list always holds three
                ' strings.
                dic(CInt(r("PK_Pessoal"))) = New List(Of String) From {CStr(r("NIF")), CStr(r("BI")), CStr(r("Nome"))}
            Next
            Return dic
        End Function

    End Class

End Namespace

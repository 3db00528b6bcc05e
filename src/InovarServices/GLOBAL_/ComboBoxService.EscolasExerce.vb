Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        ''' <summary>
        ''' The schools (MISI registry) where the teachers (Docente "S") or the other staff ("N") not ceased before the civil
        ''' year work, by name; with IncluirAgrupamento also the clusters of those who work for the whole cluster.
        ''' </summary>
        Public Function GetListaEscolasExerce(AnoCivil As Integer, Docente As String, Optional IncluirAgrupamento As Boolean = False) As List(Of DALDTOs.DTOEscolas)
            Dim lista As New List(Of DALDTOs.DTOEscolas)
            Dim fks = SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT FK_EscolaLecciona, IFNULL(EscolaExerce_Agrupamento, 0) AS Agrupamento FROM Pessoal " &
                            "WHERE Docente = @d AND IFNULL(FK_EscolaLecciona, 0) > 0 AND (Data_CessacaoFuncao IS NULL OR YEAR(Data_CessacaoFuncao) >= @ano)",
                            SQL.Parameter("d", Docente), SQL.Parameter("ano", AnoCivil)).Rows.Cast(Of DataRow).ToList
            For Each grupo In fks.GroupBy(Function(r) CBool(r("Agrupamento")))
                If grupo.Key AndAlso Not IncluirAgrupamento Then Continue For
                Dim ids = String.Join(",", grupo.Select(Function(r) CInt(r("FK_EscolaLecciona"))))
                For Each r As DataRow In SQL.Q(SQL.BdItem.Misi, If(grupo.Key, "SELECT Pk_AgrupamentoMISI AS PK, Codigo, Nome FROM AgrupamentosMISI WHERE Pk_AgrupamentoMISI IN (" & ids & ")",
                                                                                "SELECT Pk_EscolaMISI AS PK, Codigo, Nome FROM EscolasMISI WHERE Pk_EscolaMISI IN (" & ids & ")")).Rows
                    lista.Add(New DALDTOs.DTOEscolas With {.PK_Escola = CInt(r("PK")), .CodEscola = CStr(r("Codigo")), .Nome = If(IsDBNull(r("Nome")), "", CStr(r("Nome")))})
                Next
            Next
            Return lista.OrderBy(Function(e) e.Nome).ToList
        End Function

    End Class

End Namespace

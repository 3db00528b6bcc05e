Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class DadosEscolaService

        ''' <summary>The MISI code of a school (Misi.EscolasMISI) or, with Agrupamento, of a cluster (Misi.AgrupamentosMISI); "" when there is none.</summary>
        Public Function GetCodigoEscolaMISI(ID As Integer, Agrupamento As Boolean) As String
            Dim dt = SQL.Q(SQL.BdItem.Misi, If(Agrupamento, "SELECT Codigo FROM AgrupamentosMISI WHERE Pk_AgrupamentoMISI = @id",
                                                           "SELECT Codigo FROM EscolasMISI WHERE Pk_EscolaMISI = @id"), SQL.Parameter("id", ID))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>
        ''' The clusters ("Agrupamento de Escolas ...") and schools of the MISI registry as a table of ID and Descricao, the ID
        ''' being "key" &amp; Separador &amp; "MISI code", as the staff record's school combos hold them.
        ''' </summary>
        Public Function DaListaEscolasAgrupamentosMISI(Separador As String) As DataTable
            Return SQL.Q(SQL.BdItem.Misi,
                "SELECT CONCAT(Pk_AgrupamentoMISI, @sep, Codigo) AS ID, CONCAT('Agrupamento de Escolas ', COALESCE(Nome, ''), ' (', Codigo, ')') AS Descricao, 0 AS Ordem FROM AgrupamentosMISI " &
                "UNION ALL SELECT CONCAT(Pk_EscolaMISI, @sep, Codigo), CONCAT(COALESCE(Nome, ''), ' (', Codigo, ')'), 1 FROM EscolasMISI ORDER BY Ordem, Descricao",
                SQL.Parameter("sep", Separador))
        End Function

    End Class

End Namespace

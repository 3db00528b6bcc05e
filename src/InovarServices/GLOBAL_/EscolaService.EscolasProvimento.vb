Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class EscolaService

        ''' <summary>
        ''' The clusters (Sede "AA", key Pk_AgrupamentoMISI) and schools (key Pk_EscolaMISI) of the MISI registry whose parish
        ''' lies in the municipality (the parish code DDCCFF starts with the municipality's code DDCC), keyed as the placement
        ''' combo keys them.
        ''' </summary>
        Public Function DaListaEscolaPeloConcelho_InovarPessoal(IDConcelho As Integer) As List(Of DALDTOs.DTOEscolas)
            Dim cod = SQL.Q(SQL.BdItem.Pessoal, "SELECT Codigo FROM Me_Concelho WHERE Pk_MEConcelho = @c", SQL.Parameter("c", IDConcelho))
            Dim lst As New List(Of DALDTOs.DTOEscolas)
            If cod.Rows.Count = 0 OrElse IsDBNull(cod.Rows(0)(0)) Then Return lst
            Dim p = Function() SQL.Parameter("p", Trim(CStr(cod.Rows(0)(0))) & "%")
            Dim v = Function(r As DataRow, i As Integer) If(IsDBNull(r(i)), "", CStr(r(i)))
            For Each r As DataRow In SQL.Q(SQL.BdItem.Misi, "SELECT a.Pk_AgrupamentoMISI, a.Codigo, a.Nome FROM AgrupamentosMISI a WHERE EXISTS " &
                                           "(SELECT 1 FROM EscolasMISI e WHERE e.Agrup_ID = a.Codigo AND e.Freguesia LIKE @p)", p()).Rows
                lst.Add(New DALDTOs.DTOEscolas With {.PK_Escola = CInt(r(0)), .CodEscola = v(r, 1), .Nome = v(r, 2), .Sede = "AA"})
            Next
            For Each r As DataRow In SQL.Q(SQL.BdItem.Misi, "SELECT Pk_EscolaMISI, Codigo, Nome, Sede FROM EscolasMISI WHERE Freguesia LIKE @p", p()).Rows
                lst.Add(New DALDTOs.DTOEscolas With {.PK_Escola = CInt(r(0)), .CodEscola = v(r, 1), .Nome = v(r, 2), .Sede = v(r, 3)})
            Next
            Return lst
        End Function

        ''' <summary>Keeps the school (or, when IDEscola is 0, the cluster) the user picked from another municipality among the school's chosen ones.</summary>
        Public Sub InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(IDEscola As Integer, IDAgrupamento As Integer)
            SQL.X(SQL.BdItem.Pessoal, "INSERT IGNORE INTO OutrasEscolasEscolhidas (Fk_EscolaMISI, Fk_AgrupamentoMISI) VALUES (@e, @a)",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", IDAgrupamento))
        End Sub

    End Class

End Namespace

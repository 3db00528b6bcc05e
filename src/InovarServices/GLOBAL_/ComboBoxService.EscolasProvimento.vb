Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        ''' <summary>
        ''' The clusters and schools a placement or the school taught at can be: those of the school's municipality and those
        ''' picked from other municipalities (OutrasEscolasEscolhidas, JEscolherEscola); a cluster's name reads
        ''' "Agrupamento de Escolas ...", which tells it from a school.
        ''' </summary>
        Public Function DaListaEscolasProvimento(IDConcelho As Integer) As List(Of DALDTOs.DTOEscolas)
            Dim lista = New EscolaService().DaListaEscolaPeloConcelho_InovarPessoal(IDConcelho)
            Dim outras = SQL.Q(SQL.BdItem.Pessoal, "SELECT Fk_EscolaMISI, Fk_AgrupamentoMISI FROM OutrasEscolasEscolhidas").Rows.Cast(Of DataRow).ToList()
            Dim v = Function(r As DataRow, i As Integer) If(IsDBNull(r(i)), "", CStr(r(i)))
            For Each o In outras
                Dim agrup = CInt(o(0)) = 0
                Dim id = If(agrup, CInt(o(1)), CInt(o(0)))
                If lista.Any(Function(e) e.PK_Escola = id AndAlso (e.Sede = "AA") = agrup) Then Continue For
                For Each r As DataRow In SQL.Q(SQL.BdItem.Misi, If(agrup, "SELECT Pk_AgrupamentoMISI, Codigo, Nome, 'AA' FROM AgrupamentosMISI WHERE Pk_AgrupamentoMISI = @id",
                                                                 "SELECT Pk_EscolaMISI, Codigo, Nome, Sede FROM EscolasMISI WHERE Pk_EscolaMISI = @id"), SQL.Parameter("id", id)).Rows
                    lista.Add(New DALDTOs.DTOEscolas With {.PK_Escola = CInt(r(0)), .CodEscola = v(r, 1), .Nome = v(r, 2), .Sede = v(r, 3)})
                Next
            Next
            For Each e In lista.Where(Function(x) x.Sede = "AA" AndAlso InStr(UCase(x.Nome), "AGRUPAMENTO DE ESCOLAS") = 0)
                e.Nome = "Agrupamento de Escolas " & e.Nome
            Next
            Return lista
        End Function

    End Class

End Namespace

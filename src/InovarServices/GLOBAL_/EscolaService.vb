Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The MISI registry of school clusters (Misi.AgrupamentosMISI) and schools (Misi.EscolasMISI), kept by the school's administrator.</summary>
    Partial Public Class EscolaService

        ''' <summary>The name of the cluster with that code; "" when there is none.</summary>
        Public Function DaNomeEscolaAgrupamentoMISI_Pessoal(codigo As String) As String
            Dim dt = SQL.Q(SQL.BdItem.Misi, "SELECT Nome FROM AgrupamentosMISI WHERE Codigo = @c LIMIT 1", SQL.Parameter("c", Trim(codigo)))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>The school with that code; an empty one when there is none.</summary>
        Public Function DaEscolaMISI_Pessoal(codigo As String) As DALDTOs.DTOEscola
            Dim dt = SQL.Q(SQL.BdItem.Misi, "SELECT Codigo, Agrup_ID, Nome, Sede, Freguesia FROM EscolasMISI WHERE Codigo = @c LIMIT 1", SQL.Parameter("c", Trim(codigo)))
            If dt.Rows.Count = 0 Then Return New DALDTOs.DTOEscola
            Dim r = dt.Rows(0)
            Dim v = Function(i As Integer) If(IsDBNull(r(i)), "", CStr(r(i)))
            Return New DALDTOs.DTOEscola With {.Cod_Escola = v(0), .Agrup_ID = v(1), .Nome = v(2), .Sede = v(3), .Freguesia = v(4)}
        End Function

        ''' <summary>Adds the cluster or renames it.</summary>
        Public Sub GravaAgrupamentoMISI_Pessoal(codigo As String, nome As String, regioes As Boolean, utilizadorLog As String)
            If SQL.X(SQL.BdItem.Misi, "UPDATE AgrupamentosMISI SET Nome = @n, Acores = @a WHERE Codigo = @c",
                     SQL.Parameter("c", Trim(codigo)), SQL.Parameter("n", Trim(nome)), SQL.Parameter("a", regioes)) = 0 Then
                SQL.X(SQL.BdItem.Misi, "INSERT INTO AgrupamentosMISI (Codigo, Nome, Acores) VALUES (@c, @n, @a)",
                      SQL.Parameter("c", Trim(codigo)), SQL.Parameter("n", Trim(nome)), SQL.Parameter("a", regioes))
            End If
        End Sub

        ''' <summary>Adds the school or changes its cluster, name, head-school flag and parish.</summary>
        Public Sub GravaEscolaMISI_Pessoal(codigo As String, agrupID As String, nome As String, sede As Boolean, codFreguesia As String, regioes As Boolean, utilizadorLog As String)
            Dim ps = {SQL.Parameter("c", Trim(codigo)), SQL.Parameter("g", Trim(agrupID)), SQL.Parameter("n", Trim(nome)),
                      SQL.Parameter("s", If(sede, "S", "N")), SQL.Parameter("f", codFreguesia), SQL.Parameter("a", regioes)}
            If SQL.X(SQL.BdItem.Misi, "UPDATE EscolasMISI SET Agrup_ID = @g, Nome = @n, Sede = @s, Freguesia = @f, Acores = @a WHERE Codigo = @c", ps) = 0 Then
                SQL.X(SQL.BdItem.Misi, "INSERT INTO EscolasMISI (Codigo, Agrup_ID, Nome, Sede, Freguesia, Acores) VALUES (@c, @g, @n, @s, @f, @a)",
                      ps.Select(Function(p) SQL.Parameter(p.ParameterName, p.Value)).ToArray())
            End If
        End Sub

    End Class

End Namespace

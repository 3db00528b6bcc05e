Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The MISI registry of schools (database Misi, table EscolasMISI).</summary>
    Public Class MISIService

        ''' <summary>
        ''' The registry's schools whose code starts with Codigo and whose name contains Nome (each ignored when empty; both
        ''' empty: all), ordered by name then code, reporting its progress (JPesquisarEscola's search).
        ''' </summary>
        Public Function FindEscolasByCodigoOuNome(Codigo As String, Nome As String, Optional Progresso As ProgressReporter = Nothing) As List(Of DTOEscola)
            Codigo = If(Codigo, "").Trim() : Nome = If(Nome, "").Trim()
            Progresso?.SetMinMax(0, 2)
            Progresso?.ReportProgress(0, "A pesquisar escolas...", "Pesquisa")
            Dim dt = SQL.Q(SQL.BdItem.Misi,
                "SELECT Codigo, Agrup_ID, Nome, Sede, Freguesia FROM EscolasMISI " &
                "WHERE (@c = '' OR Codigo LIKE CONCAT(@c, '%')) AND (@n = '' OR Nome LIKE CONCAT('%', @n, '%')) ORDER BY Nome, Codigo",
                SQL.Parameter("c", Codigo), SQL.Parameter("n", Nome))
            Progresso?.ReportProgress(1, "A preparar resultados...", "Pesquisa")
            Dim lista = dt.Rows.Cast(Of DataRow)().Select(Function(r) New DTOEscola With {
                .Cod_Escola = Texto(r("Codigo")), .Agrup_ID = Texto(r("Agrup_ID")), .Nome = Texto(r("Nome")),
                .Sede = Texto(r("Sede")), .Freguesia = Texto(r("Freguesia"))}).ToList()
            Progresso?.ReportProgress(2, "Concluído", "Pesquisa")
            Return lista
        End Function

        Private Shared Function Texto(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' The holidays (LetrasFerias) of a civil year, a line per staff member and holiday day, of the staff in office that year of a kind
        ''' (Docente "S" or "N"), a school (FK_EscolaLecciona), a teaching group (FK_CodigoGrupo) and a category (FK_CategoriaProfissional),
        ''' 0 for all; staff with none have one line with no date, unless SoComFerias leaves them out.
        ''' </summary>
        Friend Shared Function FeriasPessoal(AnoCivil As Integer, Docente As String, PKEscola As Integer, FKGrupo As Integer, IDCategoria As Integer, SoComFerias As Boolean) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IFNULL(g.CodGrupo, '') AS Grupo, IFNULL(c.Categoria, '') AS Categoria, DATE(x.Data_Falta) AS Data, " &
                "IFNULL(x.Letra, '') AS Tipo, IFNULL(x.Dias, 0) AS Dias FROM Pessoal p LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo " &
                "LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional " &
                "LEFT JOIN (SELECT ff.Id_Funcionario, ff.Data_Falta, f.Letra, " & DiasDaFalta("ff") & " AS Dias FROM FaltasFuncionario ff JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                "WHERE f.Letra IN ('" & String.Join("','", LetrasFerias) & "') AND YEAR(ff.Data_Falta) = @ano) x ON x.Id_Funcionario = p.PK_Pessoal " &
                "WHERE p.Docente = @doc AND (p.Data_CessacaoFuncao IS NULL OR YEAR(p.Data_CessacaoFuncao) >= @ano) AND (@escola = 0 OR p.FK_EscolaLecciona = @escola) " &
                "AND (@grupo = 0 OR p.FK_CodigoGrupo = @grupo) AND (@cat = 0 OR p.FK_CategoriaProfissional = @cat)" & If(SoComFerias, " AND x.Id_Funcionario IS NOT NULL", "") &
                " ORDER BY p.Nome, p.PK_Pessoal, x.Data_Falta",
                SQL.Parameter("ano", AnoCivil), SQL.Parameter("doc", Docente), SQL.Parameter("escola", PKEscola), SQL.Parameter("grupo", FKGrupo), SQL.Parameter("cat", IDCategoria))
        End Function

        ''' <summary>
        ''' PE088: the teachers' holiday map of the summer (the days of LDias, dd-MM-yyyy, empty ones padding): per teacher of the school
        ''' and group (0 all) the holiday days of the map and their count; with SoDocentesComFaltas only those with some.
        ''' </summary>
        Public Function PrintMapa088(AnoCivil As Integer, AnoLetivo As String, LDias As List(Of String), FKGrupo As Integer, PKEscola As Integer, SoDocentesComFaltas As Boolean,
                                     EscolaMocambique As Boolean, IncluirPedidosFerias As Boolean) As DataTable
            Dim Mapa As New DataTable("MapaFerias")
            For Each c In {"Processo", "Nome", "Grupo", "Ferias"}
                Mapa.Columns.Add(c, GetType(String))
            Next
            Mapa.Columns.Add("Dias", GetType(Decimal))
            For Each p In FeriasPessoal(AnoCivil, "S", PKEscola, FKGrupo, 0, False).Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("FKPessoal")))
                Dim NoMapa = p.Where(Function(r) Not IsDBNull(r("Data")) AndAlso LDias.Contains(CDate(r("Data")).ToString("dd-MM-yyyy"))).ToList
                If SoDocentesComFaltas AndAlso NoMapa.Count = 0 Then Continue For
                Mapa.Rows.Add(p.First()("Processo").ToString, p.First()("Nome").ToString, p.First()("Grupo").ToString,
                              String.Join(" ", NoMapa.Select(Function(r) CDate(r("Data")).ToString("dd-MM") & If(CDec(r("Dias")) = 0.5D, "(½)", ""))), NoMapa.Sum(Function(r) CDec(r("Dias"))))
            Next
            Return Mapa
        End Function

    End Class

End Namespace

Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>The holiday absence types (Faltas.Letra).</summary>
        Friend Shared ReadOnly LetrasFerias As String() = {"F56", "F55", "F94", "F51", "F52"}

        ''' <summary>
        ''' The holiday map of a civil year: table 0 a line per staff member and holiday day, table 1 the days per staff member.
        ''' With SoListaPK only the staff of LPK, else the non-teaching staff (PE086) of the category (FK_CategoriaProfissional) and
        ''' school (FK_EscolaLecciona) chosen, 0 for all. A period other than
        ''' 1900-01-01 limits the days to it.
        ''' </summary>
        Public Function PrintMapa086(AnoCivil As Integer, IDCategoria As Integer, PKEscolaImpressao As Integer, LPK As List(Of Integer), SoListaPK As Boolean,
                                    EscolaMocambique As Boolean, DataInicio As Date, DataFim As Date, Filtro As String, IncluirPedidosFerias As Boolean) As List(Of DataTable)
            Dim letras = String.Join(",", LetrasFerias.Select(Function(l) "'" & l & "'"))
            Dim filtroPK = If(SoListaPK, " AND p.PK_Pessoal IN (" & If(LPK Is Nothing OrElse LPK.Count = 0, "0", String.Join(",", LPK)) & ")", "")
            Dim periodo = If(DataInicio.Year > 1900, " AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2", "")
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT p.Numproc AS Processo, p.Nome, IF(p.Docente = 'S', 'Docente', 'Não Docente') AS Categoria, DATE(ff.Data_Falta) AS Data, f.Letra AS Tipo, " &
                DiasDaFalta("ff") & " AS Dias FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario " &
                "JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta WHERE f.Letra IN (" & letras & ") AND YEAR(ff.Data_Falta) = @ano " &
                "AND (@cat = 0 OR p.FK_CategoriaProfissional = @cat) AND (@escola = 0 OR p.FK_EscolaLecciona = @escola)" & If(SoListaPK, "", " AND p.Docente = 'N'") & filtroPK & periodo & " ORDER BY p.Nome, ff.Data_Falta",
                SQL.Parameter("ano", AnoCivil), SQL.Parameter("cat", IDCategoria), SQL.Parameter("escola", PKEscolaImpressao), SQL.Parameter("d1", DataInicio.Date), SQL.Parameter("d2", DataFim.Date))
            dt.TableName = "MapaFerias"
            Dim resumo As New DataTable("ResumoFerias")
            resumo.Columns.Add("Processo", GetType(String))
            resumo.Columns.Add("Nome", GetType(String))
            resumo.Columns.Add("Dias", GetType(Decimal))
            For Each g In dt.Rows.Cast(Of DataRow).GroupBy(Function(r) r("Processo").ToString & "|" & r("Nome").ToString)
                resumo.Rows.Add(g.First()("Processo").ToString, g.First()("Nome").ToString, g.Sum(Function(r) CDec(r("Dias"))))
            Next
            Return New List(Of DataTable) From {dt, resumo}
        End Function

    End Class

End Namespace

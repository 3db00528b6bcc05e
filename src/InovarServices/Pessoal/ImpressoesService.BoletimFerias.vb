Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' PE085, the holiday leave form: one table per staff member of the list, one row: Docente, Nome, Categoria, Processo,
        ''' FeriasGozar (days granted and carried in the service period of the civil year, for a teacher the school year that ends in it), FeriasJaGozadas (holiday days taken up to
        ''' today), FeriasGozarTempos (the tempos of the year's holiday absences) and ListaFeriasPedidas (the days asked for
        ''' in the year's holiday requests). The school year text, the tempos option and the currencies do not change them.
        ''' </summary>
        Public Function PrintMapa085(AnoCivil As Integer, AnoLetivoTexto As String, ListaPKPessoal As List(Of Integer), MostraTemposFeriasDocentes As Boolean,
                                     PreencheFeriasPedidas As Boolean, EscolaMultimoeda As Boolean) As List(Of DataTable)
            Dim letras = String.Join(",", LetrasFerias.Select(Function(l) "'" & l & "'"))
            Dim Tabelas As New List(Of DataTable)
            For Each pk In If(ListaPKPessoal, New List(Of Integer))
                Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Docente = 'S' AS Docente, p.Nome, COALESCE(c.Categoria, IF(p.Docente = 'S', 'Docente', 'Não Docente')) AS Categoria, " &
                               "p.Numproc AS Processo, CAST(COALESCE((SELECT COALESCE(t.Ferias_Concedidas, 0) + COALESCE(t.Ferias_Acumuladas, 0) FROM PessoalTempoServico t " &
                               "WHERE t.IDFuncionario = p.PK_Pessoal AND IF(p.Docente = 'S', t.Ano + 1, t.Ano) = @ano ORDER BY t.DataInicio DESC LIMIT 1), 0) AS SIGNED) AS FeriasGozar, " &
                               "CAST((SELECT COALESCE(SUM(" & DiasDaFalta("ff") & "), 0) FROM FaltasFuncionario ff JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                               "WHERE ff.Id_Funcionario = p.PK_Pessoal AND f.Letra IN (" & letras & ") AND YEAR(ff.Data_Falta) = @ano AND DATE(ff.Data_Falta) <= CURDATE()) AS SIGNED) AS FeriasJaGozadas, " &
                               "CAST((SELECT COALESCE(SUM(ff.Tempo), 0) FROM FaltasFuncionario ff JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                               "WHERE ff.Id_Funcionario = p.PK_Pessoal AND f.Letra IN (" & letras & ") AND YEAR(ff.Data_Falta) = @ano) AS SIGNED) AS FeriasGozarTempos, " &
                               "COALESCE((SELECT GROUP_CONCAT(DATE_FORMAT(cf.DiaFalta, '%d-%m-%Y') ORDER BY cf.DiaFalta SEPARATOR '; ') FROM ComunicacaoFalta cf JOIN Faltas f ON f.Pk_Falta = cf.Fk_Falta " &
                               "WHERE cf.Fk_Funcionario = p.PK_Pessoal AND f.Letra IN (" & letras & ") AND YEAR(cf.DiaFalta) = @ano), '') AS ListaFeriasPedidas " &
                               "FROM Pessoal p LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional WHERE p.PK_Pessoal = @pk",
                               SQL.Parameter("ano", AnoCivil), SQL.Parameter("pk", pk))
                If dt.Rows.Count > 0 Then
                    dt.TableName = "PE085"
                    Tabelas.Add(dt)
                End If
            Next
            Return Tabelas
        End Function

    End Class

End Namespace

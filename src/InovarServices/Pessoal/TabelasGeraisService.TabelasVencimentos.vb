Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>The school's general payroll values of a year (zero where none are set).</summary>
        Public Function DaValoresTabelaGeralVencimentos(IDEscola As Integer, Ano As Integer) As DTOTabelaDadosGeraisVenc
            ' The school and year select the row; if several rows match, only the first one
            ' returned is read.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM TabelaDadosGeraisVencimentos WHERE Fk_Escola = @escola AND Ano = @ano", SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano))
            Dim d As New DTOTabelaDadosGeraisVenc
            ' With no row, the DTO is returned just as constructed and never Nothing, so callers
            ' can read its values without a check.
            If dt.Rows.Count = 0 Then Return d
            ' Values are read by column name, so the column order of SELECT * does not matter.
            Dim r = dt.Rows(0)
            ' Each column is converted through VencimentosService.Numero rather than a direct
            ' cast. The column names here must match the ones GravaDadosGeraisVencimentos writes.
            d.Subsidio_Refeicao = VencimentosService.Numero(r("Subsidio_Refeicao"))
            d.Valor_AbonoFalhas = VencimentosService.Numero(r("Valor_AbonoFalhas"))
            d.AbonoFalhas_ValorIsencaoIRS = VencimentosService.Numero(r("AbonoFalhas_ValorIsencaoIRS"))
            d.Indice100_Docentes = VencimentosService.Numero(r("Indice100_Docentes"))
            d.Indice100_NDocentes = VencimentosService.Numero(r("Indice100_NDocentes"))
            d.Indice100_HorasExtras = VencimentosService.Numero(r("Indice100_HorasExtras"))
            d.Horario_Docente = VencimentosService.Numero(r("Horario_Docente"))
            ' The property is _HorarioNaoDocente while the column is HorarioNaoDocente; the save
            ' method maps it back the same way.
            d._HorarioNaoDocente = VencimentosService.Numero(r("HorarioNaoDocente"))
            ' The eight coefficients, CoefD_ then CoefND_, are copied column to property by
            ' identical names. A new column has to be added here and also to the column list, the
            ' VALUES list and the update list of GravaDadosGeraisVencimentos.
            d.CoefD_1Diurno = VencimentosService.Numero(r("CoefD_1Diurno"))
            d.CoefD_2Diurno = VencimentosService.Numero(r("CoefD_2Diurno"))
            d.CoefD_1Nocturno = VencimentosService.Numero(r("CoefD_1Nocturno"))
            d.CoefD_2Nocturno = VencimentosService.Numero(r("CoefD_2Nocturno"))
            d.CoefND_1Diurno = VencimentosService.Numero(r("CoefND_1Diurno"))
            d.CoefND_2Diurno = VencimentosService.Numero(r("CoefND_2Diurno"))
            d.CoefND_1Nocturno = VencimentosService.Numero(r("CoefND_1Nocturno"))
            d.CoefND_2Nocturno = VencimentosService.Numero(r("CoefND_2Nocturno"))
            d.Familias_Monoparentais = VencimentosService.Numero(r("Familias_Monoparentais"))
            Return d
        End Function

        ''' <summary>Saves the school's general payroll values of a year.</summary>
        Public Sub GravaDadosGeraisVencimentos(IDEscola As Integer, Ano As Integer, Dados As DTOTabelaDadosGeraisVenc, LogUtilizadorIP As String)
            ' A single MySQL statement either inserts the year's row or, when the insert collides
            ' with an existing unique key, overwrites each value column through ON DUPLICATE KEY
            ' UPDATE. Fk_Escola and Ano are left out of the update list, so an existing row keeps
            ' its school and year. Whether a second save for the same school and year updates the
            ' row rather than adding a new one depends on the table's unique key.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO TabelaDadosGeraisVencimentos (Fk_Escola, Ano, Subsidio_Refeicao, Valor_AbonoFalhas, AbonoFalhas_ValorIsencaoIRS, Indice100_Docentes, Indice100_NDocentes, Indice100_HorasExtras, Horario_Docente, HorarioNaoDocente, CoefD_1Diurno, CoefD_2Diurno, CoefD_1Nocturno, CoefD_2Nocturno, CoefND_1Diurno, CoefND_2Diurno, CoefND_1Nocturno, CoefND_2Nocturno, Familias_Monoparentais) VALUES (@escola, @ano, @Subsidio_Refeicao, @Valor_AbonoFalhas, @AbonoFalhas_ValorIsencaoIRS, @Indice100_Docentes, @Indice100_NDocentes, @Indice100_HorasExtras, @Horario_Docente, @HorarioNaoDocente, @CoefD_1Diurno, @CoefD_2Diurno, @CoefD_1Nocturno, @CoefD_2Nocturno, @CoefND_1Diurno, @CoefND_2Diurno, @CoefND_1Nocturno, @CoefND_2Nocturno, @Familias_Monoparentais) ON DUPLICATE KEY UPDATE Subsidio_Refeicao = VALUES(Subsidio_Refeicao), Valor_AbonoFalhas = VALUES(Valor_AbonoFalhas), AbonoFalhas_ValorIsencaoIRS = VALUES(AbonoFalhas_ValorIsencaoIRS), Indice100_Docentes = VALUES(Indice100_Docentes), Indice100_NDocentes = VALUES(Indice100_NDocentes), Indice100_HorasExtras = VALUES(Indice100_HorasExtras), Horario_Docente = VALUES(Horario_Docente), HorarioNaoDocente = VALUES(HorarioNaoDocente), CoefD_1Diurno = VALUES(CoefD_1Diurno), CoefD_2Diurno = VALUES(CoefD_2Diurno), CoefD_1Nocturno = VALUES(CoefD_1Nocturno), CoefD_2Nocturno = VALUES(CoefD_2Nocturno), CoefND_1Diurno = VALUES(CoefND_1Diurno), CoefND_2Diurno = VALUES(CoefND_2Diurno), CoefND_1Nocturno = VALUES(CoefND_1Nocturno), CoefND_2Nocturno = VALUES(CoefND_2Nocturno), Familias_Monoparentais = VALUES(Familias_Monoparentais)",
                  SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("Subsidio_Refeicao", Dados.Subsidio_Refeicao), SQL.Parameter("Valor_AbonoFalhas", Dados.Valor_AbonoFalhas), SQL.Parameter("AbonoFalhas_ValorIsencaoIRS", Dados.AbonoFalhas_ValorIsencaoIRS), SQL.Parameter("Indice100_Docentes", Dados.Indice100_Docentes), SQL.Parameter("Indice100_NDocentes", Dados.Indice100_NDocentes), SQL.Parameter("Indice100_HorasExtras", Dados.Indice100_HorasExtras), SQL.Parameter("Horario_Docente", Dados.Horario_Docente), SQL.Parameter("HorarioNaoDocente", Dados._HorarioNaoDocente), SQL.Parameter("CoefD_1Diurno", Dados.CoefD_1Diurno), SQL.Parameter("CoefD_2Diurno", Dados.CoefD_2Diurno), SQL.Parameter("CoefD_1Nocturno", Dados.CoefD_1Nocturno), SQL.Parameter("CoefD_2Nocturno", Dados.CoefD_2Nocturno), SQL.Parameter("CoefND_1Diurno", Dados.CoefND_1Diurno), SQL.Parameter("CoefND_2Diurno", Dados.CoefND_2Diurno), SQL.Parameter("CoefND_1Nocturno", Dados.CoefND_1Nocturno), SQL.Parameter("CoefND_2Nocturno", Dados.CoefND_2Nocturno), SQL.Parameter("Familias_Monoparentais", Dados.Familias_Monoparentais))
        End Sub

        ''' <summary>The disability bonuses of the family allowance of the school's year (TabelaBonificacoesDeficiencia), by age group.</summary>
        Public Function DaListaBonificacoesDeficiencia(IDEscola As Integer, Ano As Integer) As List(Of DTOTabelaBonifDeficiencia)
            ' Only rows already stored for the school and year are listed, ordered by key. A year
            ' with none gives an empty list, since nothing here creates them.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TabelaBonifDef, Descricao, Valor FROM TabelaBonificacoesDeficiencia WHERE Fk_Escola = @e AND Ano = @a ORDER BY PK_TabelaBonifDef",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano)).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOTabelaBonifDeficiencia With {.PK_TabelaBonifDef = CInt(r(0)), .Descricao_Valor = VencimentosService.Texto(r(1)), .Valor_Bonificacao = VencimentosService.Numero(r(2))}).ToList()
        End Function

        ''' <summary>Saves a bonus's amount.</summary>
        Public Sub GravaTabelaBonificacoesDeficiencia(D As DTOTabelaBonifDeficiencia, LogUtilizadorIP As String)
            ' Only the amount changes: the description, school and year stay as stored, and the
            ' row is matched by key alone. There is no insert, so the bonus must already exist; a
            ' key that matches no row changes nothing.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaBonificacoesDeficiencia SET Valor = @v WHERE PK_TabelaBonifDef = @pk", SQL.Parameter("v", D.Valor_Bonificacao), SQL.Parameter("pk", D.PK_TabelaBonifDef))
        End Sub

    End Class

End Namespace

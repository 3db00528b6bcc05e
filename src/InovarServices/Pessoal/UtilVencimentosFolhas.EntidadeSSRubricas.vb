Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The employer's social security sheets of the month (FolhasVencimentos with the description EntidadePatronal_SS).</summary>
    Partial Public Class UtilVencimentosFolhas

        ''' <summary>
        ''' The Descricao text that marks a FolhasVencimentos row as the employer's social security
        ''' sheet. The queries below filter on it, and DaFolhaDescricao sets EntidadePatronal_SS by
        ''' comparing with it, so a sheet saved under any other text is not treated as the
        ''' employer's.
        ''' </summary>
        Private Const FolhaEntidadeSS As String = "EntidadePatronal_SS"

        ''' <summary>
        ''' True as soon as any employer social security sheet of the school's month has a payment
        ''' date, whatever its funding source, since the query has no FonteFinanciamento filter. A
        ''' sheet whose DataPagamento is null does not count.
        ''' </summary>
        Public Function CheckFolhasVencimentosSSJaTemPagamento(IDEscola As Integer, Ano As Integer, Mes As Integer) As Boolean
            ' COUNT(*) always returns one row, so Rows(0)(0) exists even when no sheet matches,
            ' and the result is then False.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND Descricao = @d AND DataPagamento IS NOT NULL",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("d", FolhaEntidadeSS)).Rows(0)(0)) > 0
        End Function

        ''' <summary>The value of the month's social security sheets of a funding source: the employer's sheet (Entidade) or the others' social security deductions.</summary>
        Public Function GetTotalFolhaVencimentosSS(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, Entidade As Boolean) As Double
            ' Without Entidade, no sheet row is read. The value comes from SegurancaSocialService,
            ' given the key of the social security deduction that DescontosService returns.
            If Not Entidade Then Return New SegurancaSocialService().DaValorTotalDescontosSS(IDEscola, Ano, Mes, FF, New DescontosService().DaIDDescontoSS())
            ' Sums ValorIliquido over every employer sheet of the month and source, so several
            ' such rows add up into one value.
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT SUM(ValorIliquido) FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND Descricao = @d",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("d", FolhaEntidadeSS)).Rows(0)(0))
        End Function

        ''' <summary>Adds the difference between the file and the sheets to the employer's sheet of the funding source (made when the month has none).</summary>
        Public Sub UpdateValorFolhasEntidadeSS(IDEscola As Integer, Ano As Integer, Mes As Integer, Diferenca As Double, FF As Integer)
            ' One parameter array serves both the update and the insert, so both statements take
            ' the same school, month, source, description and difference.
            Dim ps = {SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("d", FolhaEntidadeSS), SQL.Parameter("v", Diferenca)}
            ' Adds the difference to the gross and net values of the existing sheet, with a null
            ' value counting as 0, and marks the sheet as corrected from the social security file.
            ' For example, a sheet at 1000 with a difference of -12.5 ends at 987.5 for both
            ' values. A result of 0 from the update is taken to mean that no sheet matched.
            If SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos SET ValorIliquido = COALESCE(ValorIliquido, 0) + @v, ValorLiquido = COALESCE(ValorLiquido, 0) + @v, CorrigidaFicheiroSS = 1 " &
                     "WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND Descricao = @d", ps) = 0 Then
                ' With no sheet yet, a new one starts with the difference itself as gross and net
                ' value and zero deductions, already marked as corrected.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, Descricao, ValorIliquido, TotalDescontos, ValorLiquido, CorrigidaFicheiroSS) VALUES (@e, @a, @m, @ff, @d, @v, 0, @v, 1)", ps)
            End If
        End Sub

        ''' <summary>A payroll sheet with its rubrics and their values per activity.</summary>
        Friend Shared Function DaFolhaDescricao(PK_Folha As Integer) As DALDTOs.DTOFolhaVencimentosDescricao
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FolhasVencimentos WHERE PK_FolhaVencimentos = @f", SQL.Parameter("f", PK_Folha))
            ' A key with no row gives Nothing, which GetDadosFolhasVencimentosDescricao passes on
            ' to its caller.
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0), d = VencimentosService.Texto(r("Descricao"))
            ' The payment date is formatted dd-MM-yyyy and is empty when null. The three employer
            ' flags come from comparing the one description with fixed texts, so at most one of
            ' them is true.
            Dim F As New DALDTOs.DTOFolhaVencimentosDescricao With {.PK_FolhaVencDescricao = PK_Folha, .Numero_Folha = VencimentosService.Inteiro(r("NumeroFolha")), .Descricao_Folha = d,
                .Valor_Folha = VencimentosService.Numero(r("ValorIliquido")), .Data_Pagamento = If(IsDBNull(r("DataPagamento")), "", CDate(r("DataPagamento")).ToString("dd-MM-yyyy")),
                .EntidadePatronal_SS = d = FolhaEntidadeSS, .EntidadePatronal_CGA = d = "EntidadePatronal_CGA", .EntidadePatronal_ADSE = d = "EntidadePatronal_ADSE"}
            ' The rubric lines are read in the order of their keys.
            For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos = @f ORDER BY PK_FolhaVencDescrRubricas", SQL.Parameter("f", PK_Folha)).Rows
                ' Shorthand that reads one column of the current rubric row as a number; it is
                ' reused for the eight activity values.
                Dim v = Function(c As String) VencimentosService.Numero(x(c))
                ' The last argument is the rubric's total, the sum of its eight activity values.
                ' For example, 100 under 190 and 50 under 957, with the rest at 0, give 150.
                F.FolhaVencDescr_Rubricas.Add(New DALDTOs.DTOFolhaVencDescrRubricas(CInt(x("PK_FolhaVencDescrRubricas")), VencimentosService.Inteiro(x("FK_Rubrica")), VencimentosService.Texto(x("Sigla_Rubrica")), "", "", False, False,
                    v("Activ190_Valor"), v("Activ191_Valor"), v("Activ192_Valor"), v("Activ197_Valor"), v("Activ198_Valor"), v("Activ199_Valor"), v("Activ957_Valor"), v("Activ519_Valor"),
                    v("Activ190_Valor") + v("Activ191_Valor") + v("Activ192_Valor") + v("Activ197_Valor") + v("Activ198_Valor") + v("Activ199_Valor") + v("Activ957_Valor") + v("Activ519_Valor")))
            Next
            Return F
        End Function

        ''' <summary>
        ''' Saves one rubric line of a sheet and returns its key. The update always runs and is
        ''' limited to lines of the given sheet, so a key belonging to another sheet changes
        ''' nothing.
        ''' </summary>
        Public Function ActualizaRegistoFolhaVencimentosDescricaoRubrica(PK_FolhaDescricao As Integer, PK_Rubrica As Integer, FK_Rubrica As Integer, Sigla As String, V190 As Double, V191 As Double, V192 As Double,
                                                                    V197 As Double, V198 As Double, V199 As Double, V957 As Double, V519 As Double, NomeUtilizador As String, LogUtilizador As String) As Integer
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencDescrRubricas SET FK_Rubrica = @r, Sigla_Rubrica = @s, Activ190_Valor = @a, Activ191_Valor = @b, Activ192_Valor = @c, Activ197_Valor = @d, " &
                  "Activ198_Valor = @e2, Activ199_Valor = @f2, Activ957_Valor = @g, Activ519_Valor = @h WHERE PK_FolhaVencDescrRubricas = @pk AND FK_FolhaVencimentos = @f",
                  SQL.Parameter("r", FK_Rubrica), SQL.Parameter("s", Sigla), SQL.Parameter("a", V190), SQL.Parameter("b", V191), SQL.Parameter("c", V192), SQL.Parameter("d", V197),
                  SQL.Parameter("e2", V198), SQL.Parameter("f2", V199), SQL.Parameter("g", V957), SQL.Parameter("h", V519), SQL.Parameter("pk", PK_Rubrica), SQL.Parameter("f", PK_FolhaDescricao))
            ' A nonzero key is returned as passed, whether or not the update found that line under
            ' this sheet; only key 0 goes on to the insert.
            If PK_Rubrica <> 0 Then Return PK_Rubrica
            ' The insert takes the same values as the update, without @pk.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ190_Valor, Activ191_Valor, Activ192_Valor, Activ197_Valor, Activ198_Valor, Activ199_Valor, Activ957_Valor, Activ519_Valor) " &
                  "VALUES (@f, @r, @s, @a, @b, @c, @d, @e2, @f2, @g, @h)", SQL.Parameter("r", FK_Rubrica), SQL.Parameter("s", Sigla), SQL.Parameter("a", V190), SQL.Parameter("b", V191), SQL.Parameter("c", V192),
                  SQL.Parameter("d", V197), SQL.Parameter("e2", V198), SQL.Parameter("f2", V199), SQL.Parameter("g", V957), SQL.Parameter("h", V519), SQL.Parameter("f", PK_FolhaDescricao))
            ' The new line's key is read back as the highest key among the sheet's lines. That is
            ' the line just inserted as long as keys grow with each insert.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_FolhaVencDescrRubricas) FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos = @f", SQL.Parameter("f", PK_FolhaDescricao)).Rows(0)(0))
        End Function

        ''' <summary>A sheet's value is the sum of its rubrics; its net value keeps its deductions.</summary>
        Public Sub ActualizaValorTotalFolhaDescricao(PK_FolhaDescricao As Integer, Valor As Double, LogUtilizador As String)
            ' The net value is the given value less the stored deductions, with null counting as
            ' 0, and the deductions themselves stay unchanged. For example, 2000 with deductions
            ' of 300 gives a net value of 1700.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos SET ValorIliquido = @v, ValorLiquido = @v - COALESCE(TotalDescontos, 0) WHERE PK_FolhaVencimentos = @f",
                  SQL.Parameter("v", Valor), SQL.Parameter("f", PK_FolhaDescricao))
        End Sub

    End Class

End Namespace

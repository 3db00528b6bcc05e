Imports InovarMais.Core

Namespace Global.InovarServices

    Partial Public Class PrimaveraService

        ''' <summary>
        ''' Rebuilds the month's lines from its saved salaries, when it has any: one line per allowance (A, an expense) and
        ''' per deduction (D, a revenue) of each salary, by staff name, with the school, the funding source and the worker's
        ''' tax number and bank account; the value as text with a dot. A month with no salaries keeps the lines it has.
        ''' </summary>
        Private Shared Sub GeraLinhasDosVencimentos(mes As Integer, ano As Integer)
            If CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Vencimentos WHERE Ano = @ano AND Mes = @mes", SQL.Parameter("ano", ano), SQL.Parameter("mes", mes)).Rows(0)(0)) = 0 Then Return
            Const Linha As String = "SELECT v.PK_Vencimento, e.NomeEscola, e.Nc, v.FonteFinanciamento, p.Nome, p.NumContribuinte, COALESCE(NULLIF(p.IBAN, ''), p.NIB) AS Conta, "
            Const DoVencimento As String = " JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN Escola e ON e.PK_Escola = v.FK_Escola WHERE v.Ano = @ano AND v.Mes = @mes"
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ExportaPrimavera WHERE CDU_SIG_Ano = @ano AND CDU_SIG_mes = @mes; " &
                  "INSERT INTO ExportaPrimavera (CDU_SIG_Linha, CDU_SIG_EMPRESA, CDU_SIG_Ano, CDU_SIG_mes, CDU_SIG_CONTRIBUINTE, CDU_SIG_FonteFinan, CDU_SIG_NOME, CDU_SIG_CONTRIBUINTEFUNCI, " &
                  "CDU_SIG_NIBFUNCI, CDU_SIG_CLASSECONOMICA, CDU_SIG_CODIGOABONODESC, CDU_SIG_DESGABONODESCONTO, CDU_SIG_VALOR, CDU_SIG_RECEITADESPESA, CDU_SIG_ABONDESC, CDU_SIG_MOEDA) " &
                  "SELECT ROW_NUMBER() OVER (ORDER BY x.Nome, x.PK_Vencimento, x.AbonDesc, x.Codigo), x.NomeEscola, @ano, @mes, x.Nc, x.FonteFinanciamento, x.Nome, x.NumContribuinte, x.Conta, " &
                  "x.Classe, x.Codigo, x.Designacao, CAST(x.Valor AS CHAR), IF(x.AbonDesc = 'A', 'D', 'R'), x.AbonDesc, 'EUR' FROM (" &
                  Linha & "r.ClassificacaoEconomica AS Classe, r.CodigoInterno AS Codigo, r.Designacao, a.Valor, 'A' AS AbonDesc FROM Vencimentos v " &
                  "JOIN VencimentosAbonos a ON a.FK_Vencimento = v.PK_Vencimento LEFT JOIN TabelaRubrica r ON r.Pk_TabelaRubrica = a.FK_Abono" & DoVencimento & " UNION ALL " &
                  Linha & "NULL, d.Desconto, d.Descricao, vd.Valor, 'D' FROM Vencimentos v " &
                  "JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento LEFT JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto" & DoVencimento & ") x", SQL.Parameter("ano", ano), SQL.Parameter("mes", mes))
        End Sub

        ''' <summary>
        ''' The month's payroll lines prepared for the Primavera ERP (table ExportaPrimavera, rebuilt from the month's
        ''' saved salaries), in line order, for the caller whose key is the school's (Config.ChavePrimavera); any other key, or
        ''' none set, is refused.
        ''' </summary>
        Public Function DevolveDadosParaPrimavera(mes As Integer, ano As Integer, key As String) As List(Of Global.Pessoal.ExportaPrimavera)
            Dim chave = SQL.Q(SQL.BdItem.Pessoal, "SELECT ChavePrimavera FROM Config WHERE Pk_Config = 1")
            If String.IsNullOrEmpty(key) OrElse chave.Rows.Count = 0 OrElse IsDBNull(chave.Rows(0)(0)) OrElse CStr(chave.Rows(0)(0)) <> key Then
                Throw New UnauthorizedAccessException("Chave inválida.")
            End If
            GeraLinhasDosVencimentos(mes, ano)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ExportaPrimavera WHERE CDU_SIG_Ano = @ano AND CDU_SIG_mes = @mes ORDER BY CDU_SIG_Linha",
                           SQL.Parameter("ano", ano), SQL.Parameter("mes", mes))
            Dim lista As New List(Of Global.Pessoal.ExportaPrimavera)
            For Each r As DataRow In dt.Rows
                Dim linha As New Global.Pessoal.ExportaPrimavera
                For Each p In GetType(Global.Pessoal.ExportaPrimavera).GetProperties()
                    If dt.Columns.Contains(p.Name) AndAlso Not IsDBNull(r(p.Name)) Then p.SetValue(linha, Convert.ChangeType(r(p.Name), p.PropertyType))
                Next
                lista.Add(linha)
            Next
            Return lista
        End Function

    End Class

End Namespace

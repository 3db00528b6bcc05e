Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>Whether the month's employer social security sheet carries a correction made from the SS file, which recalculating the sheets would undo.</summary>
        Public Function CheckMesComMesesAdicionais(Ano As Integer, Mes As Integer) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Ano = @a AND Mes = @m AND Descricao = 'EntidadePatronal_SS' AND CorrigidaFicheiroSS <> 0",
                              SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).Rows(0)(0)) > 0
        End Function

        ''' <summary>
        ''' The amounts added by hand to a sheet's rubric for staff paid outside it (JRelFuncFolhas): the line's key (PK_VencimentoAbonos), the salary
        ''' (FK_Vencimento), the staff key as text (Classificacao_Economica), the name (Nome_Abono), the salary's activity (Tipo_Abono) and the value.
        ''' </summary>
        Public Function GetValoresFolhaVencDescrRubrVencimentosExtra(PK_FolhaVencDescrRubr As Integer, Ano As Integer, NIFEscola As String) As List(Of DALDTOs.DTOVencimentoAbono)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT x.PK_FolhaVencDescrRubrExtra, x.FK_Abono, x.FK_Vencimento, x.Valor, v.FK_Pessoal, p.Nome, v.Actividade FROM FolhasVencDescrRubricasExtra x " &
                         "JOIN Vencimentos v ON v.PK_Vencimento = x.FK_Vencimento JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE x.FK_FolhaVencDescrRubricas = @r ORDER BY p.Nome",
                         SQL.Parameter("r", PK_FolhaVencDescrRubr)).AsEnumerable().
                Select(Function(r) New DALDTOs.DTOVencimentoAbono With {.PK_VencimentoAbonos = CInt(r(0)), .FK_Abono = VencimentosService.Inteiro(r(1)), .FK_Vencimento = CInt(r(2)),
                    .Valor_Abono = VencimentosService.Numero(r(3)), .Classificacao_Economica = CStr(r(4)), .Nome_Abono = VencimentosService.Texto(r(5)), .Tipo_Abono = CInt(r(6))}).ToList()
        End Function

        ''' <summary>Saves an amount added by hand to a sheet's rubric (a new one when PK is 0); returns its key.</summary>
        Public Function SaveFolhaVencDescrRubrVencimentosExtra(PK As Integer, PK_FolhaVencDescrRubr As Integer, FK_Abono As Integer, FK_Vencimento As Integer, Valor As Double, LogUtilizador As String) As Integer
            Dim ps = {SQL.Parameter("pk", PK), SQL.Parameter("r", PK_FolhaVencDescrRubr), SQL.Parameter("a", FK_Abono), SQL.Parameter("v", FK_Vencimento), SQL.Parameter("x", Valor), SQL.Parameter("u", LogUtilizador)}
            If PK <> 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencDescrRubricasExtra SET Valor = @x, Utilizador = @u, DataAlteracao = NOW() WHERE PK_FolhaVencDescrRubrExtra = @pk", ps)
                Return PK
            End If
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FolhasVencDescrRubricasExtra (FK_FolhaVencDescrRubricas, FK_Abono, FK_Vencimento, Valor, Utilizador, DataAlteracao) VALUES (@r, @a, @v, @x, @u, NOW()); SELECT LAST_INSERT_ID()", ps).Rows(0)(0))
        End Function

        Public Sub DeleteFolhaVencDescrRubrVencimentosExtra(PK As Integer, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencDescrRubricasExtra WHERE PK_FolhaVencDescrRubrExtra = @pk", SQL.Parameter("pk", PK))
        End Sub

    End Class

End Namespace

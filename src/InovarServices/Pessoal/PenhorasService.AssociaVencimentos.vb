Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class PenhorasService

        ''' <summary>The person's saved salaries of the year, a line per month, with the garnishments (deductions of type 9) they discounted.</summary>
        Public Function GetVencimentosPessoalPenhoras(Ano As Integer, FK_Pessoal As Integer) As List(Of DTOPessoalPenhoraValoresDescontados)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.Mes, COALESCE(SUM(CASE WHEN d.Tipo = 9 THEN vd.Valor END), 0) FROM Vencimentos v LEFT JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento " &
                         "LEFT JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto WHERE v.FK_Pessoal = @p AND v.Ano = @a GROUP BY v.Mes ORDER BY v.Mes",
                         SQL.Parameter("p", FK_Pessoal), SQL.Parameter("a", Ano)).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOPessoalPenhoraValoresDescontados With {._AnoVencimento = Ano, ._AnoVencimentoTexto = CStr(Ano), ._MesVencimento = CInt(r(0)),
                    ._MesVencimentoTexto = New UtilVencimentosService().DaNomeMesVencimento(CInt(r(0)), False, False), ._ValorVencimentoPenhora = CDbl(r(1))}).ToList()
        End Function

        ''' <summary>Records the garnishment as discounted from each month given, with its amount; a month already recorded for it takes the new amount.</summary>
        Public Sub AssociaPenhoraAoVencimento(FK_Pessoal As Integer, NomePenhora As String, FK_PessoalDesconto As Integer, Lista As List(Of DTOPessoalPenhoraValoresDescontados), LogUtilizadorIP As String)
            For Each v In Lista
                Dim ps = {SQL.Parameter("d", FK_PessoalDesconto), SQL.Parameter("p", FK_Pessoal), SQL.Parameter("a", v._AnoVencimento), SQL.Parameter("m", v._MesVencimento), SQL.Parameter("v", v._ValorVencimentoPenhora)}
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = @d AND AnoVencimento = @a AND MesVencimento = @m", ps)
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalPenhoraValoresDescontados (Fk_PessoalDesconto, Fk_Pessoal, AnoVencimento, MesVencimento, ValorDescontado) VALUES (@d, @p, @a, @m, @v)", ps)
            Next
        End Sub

        ''' <summary>Deletes an amount of a garnishment entered by hand (PessoalPenhoraValoresManuais) of the person.</summary>
        Public Sub DeletePessoalPenhoraDescontadoManual(FK_Pessoal As Integer, PK As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresManuais WHERE Pk_PessoalPenhoraValoresManuais = @pk AND Fk_Pessoal = @p", SQL.Parameter("pk", PK), SQL.Parameter("p", FK_Pessoal))
        End Sub

    End Class

End Namespace

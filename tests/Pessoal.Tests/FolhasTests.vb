Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

''' <summary>Vencimentos » Folhas and the multi-currency bank file, from two staff's saved salaries, through the services MenuFolhas and MenuBancoAngola call.</summary>
Public Class FolhasTests

    Private Const Escola As Integer = 95801, P1 As Integer = 958001, P2 As Integer = 958002

    Private Shared Function Prepara() As Integer
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos IN (SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e);" &
            "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e;" &
            "DELETE FROM LinhaFicheiroBanco WHERE FK_FicheiroBanco IN (SELECT PK_FicheiroBanco FROM FicheiroBanco WHERE FK_Escola = @e); DELETE FROM FicheiroBanco WHERE FK_Escola = @e;" &
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e);" &
            "DELETE FROM Vencimentos WHERE FK_Escola = @e; DELETE FROM VencimentosTaxaCambio WHERE Fk_Escola = @e;" &
            "DELETE FROM Pessoal WHERE PK_Pessoal IN (@p1, @p2); DELETE FROM TabelaRubrica WHERE CodigoInterno = 'TSTFOLHA';" &
            "INSERT INTO TabelaRubrica (ClassificacaoEconomica, Designacao, CodigoInterno, Docente) VALUES ('01.01.03', 'Remuneração base', 'TSTFOLHA', 1);" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, IBAN, Codigo_SWIFT, NumContribuinte) VALUES (@p1, 'Ana Folha', 95801, 'PT50000000000000000000001', 'CGDIPTPL', '123456789');" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, _IBANMultiMoeda, _BICSWIFTMultiMoeda) VALUES (@p2, 'Rui Folha', 95802, 'AO06000000000000000000002', 'BAIAAOLU');" &
            "INSERT INTO VencimentosTaxaCambio (Fk_Escola, Ano, Mes, Taxa) VALUES (@e, 2026, 3, 900);" &
            "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p1, 2026, 3, 111, 190, 1, 1000, 200, 800, NOW());" &
            "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p2, 2026, 3, 111, 191, 1, 500, 100, 400, NOW());" &
            "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT v.PK_Vencimento, r.Pk_TabelaRubrica, v.TotalAbonos FROM Vencimentos v, TabelaRubrica r WHERE v.FK_Escola = @e AND r.CodigoInterno = 'TSTFOLHA'",
            SQL.Parameter("e", Escola), SQL.Parameter("p1", P1), SQL.Parameter("p2", P2))
        Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE CodigoInterno = 'TSTFOLHA'").Rows(0)(0))
    End Function

    ''' <summary>The month's sheet comes from the saved salaries (each rubric under its activity), is saved and read back; once paid it can't be recalculated.</summary>
    <Fact>
    Public Sub FolhaVencimentos_CalculaGravaPaga()
        Dim rubrica = Prepara()
        Dim s As New UtilVencimentosFolhas
        Dim F = s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "")
        Assert.Equal(0, F.PK_FolhaVencimentos)
        Dim d = Assert.Single(F.FolhaVenc_Descricao)
        Assert.Equal(1, d.FK_Vinculo)
        Assert.Equal(1500.0, d.Valor_Folha)
        Dim r = Assert.Single(d.FolhaVencDescr_Rubricas)
        Assert.Equal(rubrica, r.FK_Rubrica)
        Assert.Equal(1000.0, r.Activ190_Valor)
        Assert.Equal(500.0, r.Activ191_Valor)

        s.GravaFolhaVencimentos(Escola, 2026, 3, 111, F, "127.0.0.1")
        Dim lida = s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "")
        Assert.NotEqual(0, lida.PK_FolhaVencimentos)
        Assert.Equal(1500.0, Assert.Single(lida.FolhaVenc_Descricao).Valor_Folha)
        Assert.Equal(500.0, Assert.Single(lida.FolhaVenc_Descricao(0).FolhaVencDescr_Rubricas).Activ191_Valor)
        Assert.Empty(s.CheckPodeRecalcularFolhasVencimentos(Escola, 2026, 3, 111))
        Assert.Equal(111, s.GetUltimaFFGravadaFolhasVenc(Escola, 2026, 3))

        Dim pk = lida.FolhaVenc_Descricao(0).PK_FolhaVencDescricao
        Assert.False(New ContabilidadeService().CheckFolhaVencimentosEstaPaga(pk))
        s.ActualizaRegistoFolhaVencimentosDescricao(pk, 7, "31-03-2026", "admin", "127.0.0.1")
        Assert.True(New ContabilidadeService().CheckFolhaVencimentosEstaPaga(pk))
        Assert.Single(s.CheckPodeRecalcularFolhasVencimentos(Escola, 2026, 3, 111))

        ' Removing the rubric leaves the sheet worth nothing.
        s.ApagaRubricaDaFolhaVencimentos(pk, pk, lida.FolhaVenc_Descricao(0).FolhaVencDescr_Rubricas(0).PK_FolhaVencDescrRubricas, "admin")
        Assert.Equal(0.0, s.DaDadosFolhaVencimentos(Escola, 2026, 3, 111, True, False, False, True, "").FolhaVenc_Descricao(0).Valor_Folha)
    End Sub

    ''' <summary>The bank file pays a worker with an account in the school's currency there, at the month's rate, the other in EURO; once generated it is saved, and a changed salary shows against it.</summary>
    <Fact>
    Public Sub FicheiroBancoMultiMoeda_PorMoeda()
        Prepara()
        Dim s As New BancoAngolaService
        Dim F = s.GetFicheiroBanco(Escola, 2026, 3, False, "AKZ", "127.0.0.1")
        Assert.Equal(0, F._PKFicheiroBanco)
        Dim ana = F._ListaVencimentos.Single(Function(x) x._FKPessoal = P1)
        Dim rui = F._ListaVencimentos.Single(Function(x) x._FKPessoal = P2)
        Assert.Equal(("EURO", 800.0, "PT50000000000000000000001", "123456789"), (ana._Moeda, ana._ValorReceber, ana._IBANFuncionario, ana._NIFFuncionario))
        Assert.Equal(("AKZ", 360000.0, "AO06000000000000000000002"), (rui._Moeda, rui._ValorReceber, rui._IBANFuncionario))

        s.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", F, "admin")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET TotalReceber = 900 WHERE FK_Pessoal = @p", SQL.Parameter("p", P1))
        Dim lido = s.GetFicheiroBanco(Escola, 2026, 3, True, "AKZ", "127.0.0.1")
        Assert.NotEqual(0, lido._PKFicheiroBanco)
        Dim ana2 = lido._ListaVencimentos.Single(Function(x) x._FKPessoal = P1)
        Assert.Equal((800.0, 900.0), (ana2._ValorReceber, ana2._ValorReceberAtual))
        s.DeleteLinhaFicheiroBanco(ana2._PKLinhaFicheiro, "admin")
        Assert.Single(s.GetFicheiroBanco(Escola, 2026, 3, True, "AKZ", "127.0.0.1")._ListaVencimentos)
    End Sub

End Class

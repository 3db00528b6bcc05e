Imports System.IO
Imports System.Net
Imports InovarMais.Core
Imports InovarServices.Pessoal

''' <summary>Career progression and transfers between schools, against the MariaDB that ./test.sh loads.</summary>
Public Class TransferenciasProgressaoReciboTests

    ''' <summary>JEnviarProcessos' send: the record is zipped and posted to the other school (a listener on this machine); an unreachable school gives False and its error.</summary>
    <Fact>
    Public Sub Transferencia_EnviaFicheiroDoProcessoAEscola()
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 99931; INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (99931, 'Transferida Teste', 931)")
        Dim pasta = Path.Combine(Path.GetTempPath(), "p3transf") : Directory.CreateDirectory(pasta)
        Dim t As New TransferenciaDePessoal
        ' GeraFicheiro takes a map from staff key to a flag and gives a file, which
        ' CompactaFicheiro zips into the temporary folder; the zip's bytes are what the send
        ' carries.
        Dim bytes = File.ReadAllBytes(t.CompactaFicheiro(t.GeraFicheiro(New Dictionary(Of Integer, Boolean) From {{99931, False}}), pasta))
        Using l As New HttpListener
            ' The listener starts before the task and the send, so port 8197 is open when
            ' EnviarProcesso posts to that address as the other school.
            l.Prefixes.Add("http://127.0.0.1:8197/") : l.Start()
            ' GetContext blocks until a request arrives, so the listener runs on its own task
            ' while the send goes on here; it hands back the request path and the deserialized
            ' body for the checks below.
            Dim recebido = Task.Run(Function()
                                        Dim c = l.GetContext()
                                        Dim corpo = New StreamReader(c.Request.InputStream).ReadToEnd()
                                        ' The reply body is the JSON string "Recebido"; the tuple
                                        ' expected after the send shows that EnviarProcesso
                                        ' reports success together with that text.
                                        Dim o = Text.Encoding.UTF8.GetBytes("""Recebido""") : c.Response.OutputStream.Write(o, 0, o.Length) : c.Response.Close()
                                        Return Tuple.Create(c.Request.Url.AbsolutePath, Newtonsoft.Json.JsonConvert.DeserializeObject(Of WebAPI.ProcessTransfData)(corpo))
                                    End Function)
            Dim r = InovarServices.ApiService.EnviarProcesso("http://127.0.0.1:8197/", "T1", "Escola Teste", "Transferida Teste", "obs", bytes)
            Assert.Equal(Tuple.Create(True, "Recebido"), r)
            Assert.Equal("/pessoal/transferencia", recebido.Result.Item1)
            ' Dados holds the zip as sent; reading its ExpInov.xml entry back as a DataSet shows
            ' the staff record's name came through the post unchanged.
            Using z As New ICSharpCode.SharpZipLib.Zip.ZipFile(New MemoryStream(recebido.Result.Item2.Dados))
                Dim ds As New DataSet : ds.ReadXml(z.GetInputStream(z.GetEntry("ExpInov.xml")))
                Assert.Equal("Transferida Teste", ds.Tables("Pessoal").Rows(0)("Nome"))
            End Using
        End Using
        ' Nothing listens on port 8198, so the request cannot connect and the first item of the
        ' result is False.
        Assert.False(InovarServices.ApiService.PedirProcesso("http://127.0.0.1:8198/", "T1", "Escola Teste", "123456789", "texto").Item1)
        ' This cleanup is reached only when every assertion passed; a failed run leaves row 99931
        ' behind, and the delete before the insert above clears it on the next run.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 99931")
    End Sub

    ''' <summary>TabProgCarreira: saving logs who saved; the Dec-2019 check lists a salary whose base pay is not its pay position's, its correction sets it; delete drops the row.</summary>
    <Fact>
    Public Sub ProgressaoCarreira_GravaVerificaDezembroECorrige()
        ' The 2019 table gives index 999 a value of 2000 while the December 2019 salary has a base
        ' of 1900, so the check should report a difference of 100.00 (2000 − 1900).
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 99932; INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Indice) VALUES (99932, 'Progride Teste', 932, 'S', 999);" &
              "DELETE FROM TabelaIndices WHERE Indice = 999; INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (2019, 1, 999, 2000);" &
              "DELETE FROM Vencimentos WHERE FK_Pessoal = 99932; INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, Indice, VencimentoBase, DataCriacao) VALUES (1, 99932, 2019, 12, 1, 0, 999, 1900, NOW())")
        Try
            Dim s As New ProgressaoCarreiraService
            ' The new base pay expected below, 2000, is the table value of the person's index 999.
            Dim novos = s.GetFuncionariosParaProgressao(New Dictionary(Of Integer, String) From {{99932, ""}}, 2019, "2019/20")
            Assert.Equal(2000.0, novos.Single()._NovoVencimentoBase)
            s.SaveProgressao(1, novos, "utilizador-teste")
            Assert.EndsWith("por utilizador-teste", s.GetLogGravacao(1))
            ' The Dec-2019 simulation returns one entry per salary it flags; the entry with
            ' process number 932 is picked out.
            Dim dez = s.SimulateVencimentoDezembro2019(12, 2019, 1, Nothing).Single(Function(x) x._Processo = 932)
            Assert.Equal(100.0, dez._Valoralteracao)
            ' After this correction a new simulation no longer lists process 932, so the salary's
            ' base now matches its index value.
            s.UpdateVencimentoDezembro2019(dez, "", "")
            Assert.DoesNotContain(s.SimulateVencimentoDezembro2019(12, 2019, 1, Nothing), Function(x) x._Processo = 932)
            ' The key of the stored progression row comes from the two-number overload; the count
            ' afterwards shows the delete removes the row.
            s.DeletePessoalProgressao(s.GetFuncionariosParaProgressao(1, 2019).Single(Function(x) x._FKPessoal = 99932)._PKRegisto, "")
            Assert.Equal(0, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM ProgressaoCarreira WHERE FK_Pessoal = 99932", SQL.EmptyParam).Rows(0)(0)))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Vencimentos WHERE FK_Pessoal = 99932; DELETE FROM TabelaIndices WHERE Indice = 999; DELETE FROM ProgressaoCarreira WHERE FK_Pessoal = 99932; DELETE FROM Pessoal WHERE PK_Pessoal = 99932")
        End Try
    End Sub

    ''' <summary>TabAbonosVencimento's payslip (PE30) data: a month's saved salary gives one table with its allowance; a month without salary gives none.</summary>
    <Fact>
    Public Sub ReciboVencimento_ImprimeVencimentoGravado()
        ' Seeds staff 99933 and a saved May 2019 salary of 1500; the salary's key is read back so
        ' an allowance can point at it.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = 99933; INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente) VALUES (99933, 'Recibo Teste', 933, 'S');" &
              "DELETE FROM Vencimentos WHERE FK_Pessoal = 99933; INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, Indice, VencimentoBase, VencimentoHorario, TotalReceber, DataCriacao) VALUES (1, 99933, 2019, 5, 1, 0, 167, 1500, 1500, 1500, NOW())")
        Try
            Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = 99933", SQL.EmptyParam).Rows(0)(0))
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) VALUES (@v, 1, 1500)", SQL.Parameter("v", pk))
            ' Called for May, this gives one table, and its ValorAbono column sums to the 1500
            ' allowance; June has no salary, so that call gives no tables.
            Dim tabelas = New ImpressoesService().ImprimirMapa030(1, 2019, 5, 99933, 0, False, "Maio")
            Assert.Equal(1500.0, tabelas.Single().Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("ValorAbono"))))
            Assert.Empty(New ImpressoesService().ImprimirMapa030(1, 2019, 6, 99933, 0, False, "Junho"))
        Finally
            ' Allowance rows are removed through their join to this person's salaries before the
            ' salaries and the staff row themselves.
            SQL.X(SQL.BdItem.Pessoal, "DELETE a FROM VencimentosAbonos a JOIN Vencimentos v ON v.PK_Vencimento = a.FK_Vencimento WHERE v.FK_Pessoal = 99933; DELETE FROM Vencimentos WHERE FK_Pessoal = 99933; DELETE FROM Pessoal WHERE PK_Pessoal = 99933")
        End Try
    End Sub

End Class

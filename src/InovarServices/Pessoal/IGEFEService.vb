Imports System.Net
Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL
Imports Newtonsoft.Json.Linq

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's IGEFE staff export (data, exports and their log) and IGEFE's validation of the teachers' service time.</summary>
    Public Class IGEFEService

        ''' <summary>
        ''' Nothing and DBNull both become "", so nullable columns and JSON values can be read
        ''' without a null check at each call.
        ''' </summary>
        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        End Function

        ''' <summary>The school's code, the school year the month falls in (September starts one) and every file of the month.</summary>
        Public Function DaDadosExportacaoIGEFE(IDEscola As Integer, Ano As Integer, Mes As Integer) As DTOExpPessoalIGEFE
            ' The school year starts in September. For example, Mes 10 of Ano 2024 gives 2024, and
            ' Mes 3 of Ano 2024 gives 2023.
            Dim d As New DTOExpPessoalIGEFE With {.AnoEscolar_Exportacao = If(Mes >= 9, Ano, Ano - 1)}
            ' The school's own code is the default. It stays unset when the school row is missing.
            Dim e = SQL.Q(SQL.BdItem.Pessoal, "SELECT CodigoEscolaMISI FROM Escola WHERE PK_Escola = @e", SQL.Parameter("e", IDEscola))
            If e.Rows.Count > 0 Then d.Codigo_EscolaAgrup = Txt(e.Rows(0)(0))
            ' Several exports can exist for the same school, year and month. Ordering by id
            ' descending with LIMIT 1 picks the newest one.
            Dim x = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_ExportacaoIGEFE, CodigoEscola FROM ExportacaoIGEFE WHERE FK_Escola = @e AND Ano = @a AND Mes = @m ORDER BY PK_ExportacaoIGEFE DESC LIMIT 1",
                          SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If x.Rows.Count > 0 Then
                d.PK_ExpPessoalIGEFE = CInt(x.Rows(0)(0))
                If Txt(x.Rows(0)(1)) <> "" Then d.Codigo_EscolaAgrup = Txt(x.Rows(0)(1))
                ' DaLOGExpIGEFE takes any export id of a month and returns the logs of all that
                ' month's exports, not only this one's.
                d.Exportacao_LOG = DaLOGExpIGEFE(d.PK_ExpPessoalIGEFE)
            End If
            ' When the month has no export, the DTO still carries the school year and the school's
            ' code. Its export id and log keep their defaults.
            Return d
        End Function

        ''' <summary>A new export of the month; its id.</summary>
        Public Function GravaExportacaoIGEFE(IDEscola As Integer, Ano As Integer, Mes As Integer, CodigoEscola As String, UtilizadorLog As String) As Integer
            ' DataExportacao is the database server's NOW(), not the client's clock.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportacaoIGEFE (FK_Escola, Ano, Mes, CodigoEscola, DataExportacao, UtilizadorLog) VALUES (@e, @a, @m, @c, NOW(), @u)",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("c", CodigoEscola), SQL.Parameter("u", UtilizadorLog))
            ' The id returned is the school's highest PK_ExportacaoIGEFE, read right after the
            ' insert.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_ExportacaoIGEFE) FROM ExportacaoIGEFE WHERE FK_Escola = @e", SQL.Parameter("e", IDEscola)).Rows(0)(0))
        End Function

        ''' <summary>
        ''' Writes one log row for a saved or sent file, then one ExportacaoIGEFELOGPessoal row per
        ''' person it carried, linked to that log row.
        ''' </summary>
        Public Sub GravaExportacaoIGEFELOG(IDExportacao As Integer, VersaoSoftware As String, EnviouFicheiro As Boolean, EnvioSucesso As Boolean, RelatorioEnvio As Byte(),
                                          RelatorioEnvioFicheiro As String, Ficheiro As Byte(), NomeFicheiro As String, Ip As String, Utilizador As String, UtilizadorLog As String,
                                          PessoalEnviado As List(Of DTOExpPIGEFELogPessoalEnviado), CodigoEscola As String)
            ' The byte report (RelatorioEnvio) goes into column RelatorioErros, and the text
            ' RelatorioEnvioFicheiro goes into column RelatorioEnvio, with Nothing stored as "".
            ' DaLOGExpIGEFE reads them back the same way round, as Erros_PDF and
            ' _RelatorioErrosEnvio.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportacaoIGEFELOG (FK_ExportacaoIGEFE, Data, VersaoSoftware, EnviouFicheiro, EnvioSucesso, RelatorioErros, RelatorioEnvio, Ficheiro, NomeFicheiro, " &
                  "EnderecoIP, Utilizador, UtilizadorLog, CodigoEscola) VALUES (@x, NOW(), @v, @env, @suc, @rel, @reltxt, @f, @n, @ip, @ut, @utlog, @c)",
                  SQL.Parameter("x", IDExportacao), SQL.Parameter("v", VersaoSoftware), SQL.Parameter("env", EnviouFicheiro), SQL.Parameter("suc", EnvioSucesso), SQL.Parameter("rel", RelatorioEnvio),
                  SQL.Parameter("reltxt", If(RelatorioEnvioFicheiro, "")), SQL.Parameter("f", Ficheiro), SQL.Parameter("n", NomeFicheiro), SQL.Parameter("ip", Ip), SQL.Parameter("ut", Utilizador),
                  SQL.Parameter("utlog", UtilizadorLog), SQL.Parameter("c", CodigoEscola))
            ' The new log's id is the highest log id of this export. The staff rows below are
            ' keyed on it.
            Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_ExportacaoIGEFELOG) FROM ExportacaoIGEFELOG WHERE FK_ExportacaoIGEFE = @x", SQL.Parameter("x", IDExportacao)).Rows(0)(0))
            ' A Nothing list is treated as empty, so only the log row is written.
            For Each p In If(PessoalEnviado, New List(Of DTOExpPIGEFELogPessoalEnviado))
                ' Each person's five file flags (personal, absences, salaries, service time,
                ' cessation) are stored as separate booleans.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportacaoIGEFELOGPessoal (FK_ExportacaoIGEFELOG, FKPessoal, Processo, Nome, Docente, CodUO, FichPessoal, FichFaltas, FichVencimentos, FichTempoServico, FichCessacao) " &
                      "VALUES (@l, @p, @proc, @n, @d, @uo, @f1, @f2, @f3, @f4, @f5)", SQL.Parameter("l", id), SQL.Parameter("p", p._FKPessoal), SQL.Parameter("proc", p._Processo), SQL.Parameter("n", p._Nome),
                      SQL.Parameter("d", p._Docente), SQL.Parameter("uo", p._CodUOResponsavel), SQL.Parameter("f1", p._FichPessoal), SQL.Parameter("f2", p._FichFaltas), SQL.Parameter("f3", p._FichVencimentos),
                      SQL.Parameter("f4", p._FichTempoServico), SQL.Parameter("f5", p._FichCessacao))
            Next
        End Sub

        ''' <summary>The files saved or sent for the month of the export, newest first, with the staff each carried.</summary>
        Public Function DaLOGExpIGEFE(IDExportacao As Integer) As List(Of DTOExpPessoalIGEFELOG)
            ' The second join on school, year and month widens one export id to every export of
            ' that month. Dates are formatted dd-MM-yyyy HH:mm, and NULL blobs become Nothing.
            Dim l = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.* FROM ExportacaoIGEFELOG l JOIN ExportacaoIGEFE x ON x.PK_ExportacaoIGEFE = l.FK_ExportacaoIGEFE JOIN ExportacaoIGEFE e " &
                "ON e.FK_Escola = x.FK_Escola AND e.Ano = x.Ano AND e.Mes = x.Mes WHERE e.PK_ExportacaoIGEFE = @x ORDER BY l.PK_ExportacaoIGEFELOG DESC", SQL.Parameter("x", IDExportacao)).Rows.Cast(Of DataRow).Select(
                Function(r) New DTOExpPessoalIGEFELOG With {.PK_ExpPessoalIGEFELOG = CInt(r("PK_ExportacaoIGEFELOG")), .Data = CDate(r("Data")).ToString("dd-MM-yyyy HH:mm"),
                    .Versao_Software = Txt(r("VersaoSoftware")), .Utilizador_Programa = Txt(r("Utilizador")), .Endereco_IP = Txt(r("EnderecoIP")), ._EnviouFicheiro = CBool(r("EnviouFicheiro")),
                    ._FicheiroEnviadoComSucesso = CBool(r("EnvioSucesso")), ._RelatorioErrosEnvio = Txt(r("RelatorioEnvio")), .Erros_PDF = If(IsDBNull(r("RelatorioErros")), Nothing, CType(r("RelatorioErros"), Byte())),
                    .Ficheiro_ZIP = If(IsDBNull(r("Ficheiro")), Nothing, CType(r("Ficheiro"), Byte())), .Nome_FicheiroZIP = Txt(r("NomeFicheiro"))}).ToList
            ' The staff of each log are loaded with one query per log, so the number of queries
            ' grows with the number of logs.
            For Each lg In l
                lg._PessoalEnviado = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ExportacaoIGEFELOGPessoal WHERE FK_ExportacaoIGEFELOG = @l", SQL.Parameter("l", lg.PK_ExpPessoalIGEFELOG)).Rows.Cast(Of DataRow).Select(
                    Function(r) New DTOExpPIGEFELogPessoalEnviado With {._FKPessoal = CInt(r("FKPessoal")), ._Processo = CInt(r("Processo")), ._Nome = Txt(r("Nome")), ._Docente = CBool(r("Docente")),
                        ._CodUOResponsavel = Txt(r("CodUO")), ._FichPessoal = CBool(r("FichPessoal")), ._FichFaltas = CBool(r("FichFaltas")), ._FichVencimentos = CBool(r("FichVencimentos")),
                        ._FichTempoServico = CBool(r("FichTempoServico")), ._FichCessacao = CBool(r("FichCessacao"))}).ToList
            Next
            ' Returns an empty list when the month has no logs.
            Return l
        End Function

        ''' <summary>
        ''' Asks IGEFE (POST validacao at the setting IGEFEUrl), for the school (code and NIF), to check the service time of its active
        ''' teachers for a year; IGEFE answers per teacher with the years' states and reasons.
        ''' </summary>
        Public Function GetValidacoesTempoServico(CodigoEscola As String, NIFEscola As Integer, Ano As Integer, progress As Object) As List(Of DTOIGEFEValidacaoPessoal)
            Dim docentes = SQL.Q(SQL.BdItem.Pessoal, "SELECT Numproc, Nome, NumContribuinte FROM Pessoal WHERE Docente = 'S' AND (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) ORDER BY Nome")
            If progress IsNot Nothing Then progress.SetMinMax(0, docentes.Rows.Count)
            ' The request body sends the school NIF as a string and the year as a number. Each
            ' teacher goes as nif, nome and processo, with a NULL Numproc sent as 0.
            Dim pedido As New JObject From {{"codigoEscola", CodigoEscola}, {"nifEscola", CStr(NIFEscola)}, {"ano", Ano},
                {"docentes", New JArray(docentes.Rows.Cast(Of DataRow).Select(Function(r) New JObject From {{"nif", Txt(r("NumContribuinte"))}, {"nome", Txt(r("Nome"))}, {"processo", CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc")))}}))}}
            Dim res As New List(Of DTOIGEFEValidacaoPessoal)
            ' Using disposes the WebClient even when the call or the parsing throws.
            Using c As New WebClient
                ' The JSON is sent as UTF-8, so accented names survive. The header and the
                ' Encoding must agree.
                c.Headers("Content-Type") = "application/json; charset=utf-8"
                c.Encoding = Text.Encoding.UTF8
                ' The URL is the IGEFEUrl setting with "validacao" appended directly, so the
                ' setting has to end with its path separator. An HTTP error raises a WebException,
                ' and a reply that is not a JSON array makes JArray.Parse throw. Either way
                ' nothing is returned.
                For Each r In JArray.Parse(c.UploadString(Global.System.Configuration.ConfigurationManager.AppSettings("IGEFEUrl") & "validacao", pedido.ToString()))
                    ' Each element of the reply becomes one result: its nif, success flag and
                    ' message, then nested lists going teacher, year of recovery, reasons. Each
                    ' reason carries a suggested value and an observation.
                    res.Add(New DTOIGEFEValidacaoPessoal With {._NIFDocente = CStr(r("nif")), ._PedidoSucesso = CBool(r("sucesso")), ._PedidoMsg = CStr(r("mensagem")),
                        ._Docentes = r("docentes").Select(Function(d) New DTOIGEFEValidacaoPessoa With {._NIF = CStr(d("nif")), ._Nome = CStr(d("nome")), ._Processo = CInt(d("processo")),
                            ._Escalao = CStr(d("escalao")), ._DataInicioEscalao = CStr(d("dataInicioEscalao")),
                            ._Recuperacao = d("recuperacao").Select(Function(a) New DTOIGEFEValidacaoPessoaRecup With {._Ano = CInt(a("ano")), ._DescricaoCodEstado = CStr(a("estado")),
                                ._Motivos = a("motivos").Select(Function(m) New DTOIGEFEValidacaoPessoaMotivo With {._Motivo = CStr(m("motivo")), ._ValorSugerido = CStr(m("valorSugerido")), ._ObservacaoMotivo = CStr(m("observacao"))}).ToList}).ToList}).ToList})
                Next
            End Using
            ' Moves the progress to its maximum once the whole reply has been read.
            If progress IsNot Nothing Then progress.ReportProgress(docentes.Rows.Count, "", "")
            Return res
        End Function

        ''' <summary>The staff with the NIF the IGEFE portal searches for (the portal opens the program on that person).</summary>
        Public Function GetListaPessoal_PortalIGEFE_NIF(NIF As String) As List(Of DALDTOs.DTOListaPessoal)
            ' NIF is trimmed before matching. Columns are read by position (r(0) to r(6)), so the
            ' SELECT order must stay as it is. NumeroIdentificacao is placed in Campo_Extra, and a
            ' NULL Numproc becomes 0.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente, NumContribuinte, NumeroIdentificacao, (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) AS Ativo " &
                         "FROM Pessoal WHERE NumContribuinte = @nif ORDER BY Nome", SQL.Parameter("nif", Trim(NIF))).Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOListaPessoal With {
                            .PK_Pessoal = CInt(r(0)), .NumProcesso = CInt(If(IsDBNull(r(1)), 0, r(1))), .Nome = Txt(r(2)), .Docente = Txt(r(3)), .NIF_Funcionario = Txt(r(4)),
                            .Campo_Extra = Txt(r(5)), ._FuncionarioAtivo = CBool(r(6))}).ToList
        End Function

    End Class

End Namespace

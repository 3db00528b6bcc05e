Imports System.IO
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.LocalServiceAgent

    ''' <summary>
    ''' The month's IGEFE staff export: up to five ";" text files (Pessoal, Assiduidade, Vencimentos, TempoServico, Cessacao), each with a
    ''' header line, zipped; saved, or sent to IGEFE (the setting IGEFEUrl) with the school's GesEdu sign-in.
    ''' </summary>
    Public Class AgregadorExportacaoPessoalIgefe

        ''' <summary>
        ''' Every text field passes through here: Nothing or DBNull gives an empty field, and any
        ''' ";" inside a value becomes "," so it cannot open an extra column in the ";"-separated
        ''' files.
        ''' </summary>
        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString.Replace(";", ","))
        End Function

        ''' <summary>
        ''' Dates are written as yyyy-MM-dd whatever the current culture. A missing date gives an
        ''' empty field, and a value that is not a date makes CDate throw.
        ''' </summary>
        Private Shared Function Dt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", CDate(v).ToString("yyyy-MM-dd"))
        End Function

        ''' <summary>The staff to export for a period starting at DataIni: marked for IGEFE (or never unmarked) and not gone before it.</summary>
        Friend Shared Function Pessoal(DataIni As Date, Optional Vinculos As List(Of Integer) = Nothing) As DataTable
            ' The link filter is added only when the list has items, and staff with no Vinculo
            ' pass it anyway. The keys are joined straight into the SQL: {2, 5} gives " AND
            ' (Vinculo IS NULL OR Vinculo IN (2,5))".
            Dim filtroVinculo = If(Vinculos Is Nothing OrElse Vinculos.Count = 0, "", " AND (Vinculo IS NULL OR Vinculo IN (" & String.Join(",", Vinculos) & "))")
            ' A NULL _ExportarParaIGEFE counts as 1, so staff never marked either way are
            ' exported. Someone whose cessation date falls on DataIni itself is still included.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente, Sexo, DataNascimento, NumContribuinte, NumeroSS_DescontaCGA, IBAN, Data_CessacaoFuncao FROM Pessoal " &
                "WHERE COALESCE(_ExportarParaIGEFE, 1) = 1 AND (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= @d)" & filtroVinculo & " ORDER BY Nome", SQL.Parameter("d", DataIni.Date))
        End Function

        ''' <summary>
        ''' Every line, the header included, ends in a line feed, not CR LF. With no rows, the file
        ''' holds only the header.
        ''' </summary>
        Private Shared Function Ficheiro(cabecalho As String, linhas As IEnumerable(Of String)) As Byte()
            Return Encoding.UTF8.GetBytes(cabecalho & vbLf & String.Join("", linhas.Select(Function(l) l & vbLf)))
        End Function

        ''' <summary>The zip and the staff each of its files carried.</summary>
        Private Shared Function Constroi(IdEscola As Integer, CodEscola As Integer, Ano As Integer, Mes As Integer, Pessoal As Boolean, Vencimentos As Boolean, Assiduidade As Boolean,
                                         TempoServico As Boolean, DataIni As Date, DataFim As Date, Vinculos As List(Of Integer), Cessacao As Boolean, AnoInicioCessacao As Integer) As Tuple(Of Byte(), List(Of DTOExpPIGEFELogPessoalEnviado))
            ' Staff is read once and drives every file: its keys limit the other queries, and its
            ' rows feed Pessoal.txt and Cessacao.txt.
            Dim staff = AgregadorExportacaoPessoalIgefe.Pessoal(DataIni, Vinculos)
            ' One log entry per staff key, and each file below sets its own flag on that entry.
            ' Numproc NULL becomes 0, and Docente "S" marks a teacher. A repeated PK_Pessoal would
            ' make ToDictionary throw.
            Dim enviados = staff.Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("PK_Pessoal")), Function(r) New DTOExpPIGEFELogPessoalEnviado With {
                ._FKPessoal = CInt(r("PK_Pessoal")), ._Processo = CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc"))), ._Nome = Txt(r("Nome")), ._Docente = Txt(r("Docente")) = "S", ._CodUOResponsavel = CStr(CodEscola)})
            ' With no staff, "0" keeps the "IN (...)" lists below valid SQL, so those queries look
            ' only for key 0.
            Dim pks = If(enviados.Count = 0, "0", String.Join(",", enviados.Keys))
            ' Pairs of entry name and bytes, in the order the zip will list them.
            Dim ficheiros As New List(Of Tuple(Of String, Byte()))
            If Pessoal Then
                ficheiros.Add(Tuple.Create("Pessoal.txt", Ficheiro("NIF;Processo;Nome;Docente;Sexo;DataNascimento;NumeroSS_CGA;IBAN", staff.Rows.Cast(Of DataRow).Select(Function(r)
                    ' The flag is set inside Select, so it only happens when ToList runs the
                    ' query. The ToList right after makes sure it runs before the zip and the
                    ' returned list are built.
                    enviados(CInt(r("PK_Pessoal")))._FichPessoal = True
                    Return String.Join(";", Txt(r("NumContribuinte")), Txt(r("Numproc")), Txt(r("Nome")), Txt(r("Docente")), Txt(r("Sexo")), Dt(r("DataNascimento")), Txt(r("NumeroSS_DescontaCGA")), Txt(r("IBAN")))
                End Function).ToList)))
            End If
            ' Absences are taken from DataIni to DataFim, both days included, since DATE() drops
            ' the time. The Dias column is the expression ImpressoesService.DiasDaFalta builds for
            ' the alias ff.
            If Assiduidade Then
                Dim f = SQL.Q(SQL.BdItem.Pessoal, "SELECT ff.Id_Funcionario, p.NumContribuinte, ff.Data_Falta, fa.Letra, " & Global.InovarServices.Pessoal.ImpressoesService.DiasDaFalta("ff") & " AS Dias, COALESCE(ff.Horas, 0) AS Horas " &
                    "FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario LEFT JOIN Faltas fa ON fa.Pk_Falta = ff.Id_Falta " &
                    "WHERE ff.Id_Funcionario IN (" & pks & ") AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2 ORDER BY p.Nome, ff.Data_Falta", SQL.Parameter("d1", DataIni.Date), SQL.Parameter("d2", DataFim.Date))
                ' Every row's Id_Funcionario is one of the keys in pks, so the dictionary lookup
                ' finds its entry.
                ficheiros.Add(Tuple.Create("Assiduidade.txt", Ficheiro("NIF;Data;CodigoFalta;Dias;Horas", f.Rows.Cast(Of DataRow).Select(Function(r)
                    enviados(CInt(r("Id_Funcionario")))._FichFaltas = True
                    ' Dias and Horas are written with a dot and at most two decimals, with
                    ' trailing zeros dropped: 1.50 gives "1.5" and 2 gives "2".
                    Return String.Join(";", Txt(r("NumContribuinte")), Dt(r("Data_Falta")), Txt(r("Letra")), CDec(r("Dias")).ToString("0.##", Globalization.CultureInfo.InvariantCulture), CDec(r("Horas")).ToString("0.##", Globalization.CultureInfo.InvariantCulture))
                End Function).ToList)))
            End If
            If Vencimentos Then
                ' Salaries come from the school's bank files for year Ano and month Mes, not from
                ' DataIni to DataFim. There is one line per bank-file line, so someone on two of
                ' the month's files appears twice.
                Dim v = SQL.Q(SQL.BdItem.Pessoal, "SELECT l.FK_Pessoal, p.NumContribuinte, l.Nome_Funcionario, l.Fonte_Financiamento, l.Valor_Abonos, l.Valor_Descontos, l.Valor_Receber " &
                    "FROM LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco LEFT JOIN Pessoal p ON p.PK_Pessoal = l.FK_Pessoal " &
                    "WHERE b.FK_Escola = @e AND b.Ano_Ficheiro = @a AND b.Mes_Ficheiro = @m AND l.FK_Pessoal IN (" & pks & ") ORDER BY l.Nome_Funcionario", SQL.Parameter("e", IdEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
                ficheiros.Add(Tuple.Create("Vencimentos.txt", Ficheiro("NIF;Nome;FF;Abonos;Descontos;Liquido", v.Rows.Cast(Of DataRow).Select(Function(r)
                    ' A line is flagged only when its FK_Pessoal is not NULL and is one of the
                    ' exported keys.
                    If Not IsDBNull(r("FK_Pessoal")) AndAlso enviados.ContainsKey(CInt(r("FK_Pessoal"))) Then enviados(CInt(r("FK_Pessoal")))._FichVencimentos = True
                    ' Money values count NULL as 0 and are written with a dot and two decimals:
                    ' 1234.5 gives "1234.50".
                    Return String.Join(";", Txt(r("NumContribuinte")), Txt(r("Nome_Funcionario")), Txt(r("Fonte_Financiamento")), CDbl(If(IsDBNull(r("Valor_Abonos")), 0, r("Valor_Abonos"))).ToString("0.00", Globalization.CultureInfo.InvariantCulture),
                                       CDbl(If(IsDBNull(r("Valor_Descontos")), 0, r("Valor_Descontos"))).ToString("0.00", Globalization.CultureInfo.InvariantCulture), CDbl(If(IsDBNull(r("Valor_Receber")), 0, r("Valor_Receber"))).ToString("0.00", Globalization.CultureInfo.InvariantCulture))
                End Function).ToList)))
            End If
            ' Service time is not limited to the period: every record of the exported staff goes
            ' out, ordered by name and then start date.
            If TempoServico Then
                Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT t.IDFuncionario, p.NumContribuinte, t.AnoDescricao, t.DataInicio, t.DataFim FROM PessoalTempoServico t JOIN Pessoal p ON p.PK_Pessoal = t.IDFuncionario " &
                    "WHERE t.IDFuncionario IN (" & pks & ") ORDER BY p.Nome, t.DataInicio")
                ficheiros.Add(Tuple.Create("TempoServico.txt", Ficheiro("NIF;Ano;DataInicio;DataFim", t.Rows.Cast(Of DataRow).Select(Function(r)
                    enviados(CInt(r("IDFuncionario")))._FichTempoServico = True
                    Return String.Join(";", Txt(r("NumContribuinte")), Txt(r("AnoDescricao")), Dt(r("DataInicio")), Dt(r("DataFim")))
                End Function).ToList)))
            End If
            If Cessacao Then
                ' The window runs from 1 January of AnoInicioCessacao when that is above 0,
                ' otherwise from DataIni, up to DataFim inclusive. Because Pessoal() already
                ' dropped anyone who left before DataIni, an earlier start year cannot bring those
                ' people back.
                Dim desde = If(AnoInicioCessacao > 0, New Date(AnoInicioCessacao, 1, 1), DataIni)
                ficheiros.Add(Tuple.Create("Cessacao.txt", Ficheiro("NIF;Nome;DataCessacao", staff.Rows.Cast(Of DataRow).Where(Function(r) Not IsDBNull(r("Data_CessacaoFuncao")) AndAlso
                    CDate(r("Data_CessacaoFuncao")) >= desde AndAlso CDate(r("Data_CessacaoFuncao")) <= DataFim).Select(Function(r)
                        enviados(CInt(r("PK_Pessoal")))._FichCessacao = True
                        Return String.Join(";", Txt(r("NumContribuinte")), Txt(r("Nome")), Dt(r("Data_CessacaoFuncao")))
                    End Function).ToList)))
            End If
            ' The zip is built in memory. IsStreamOwner = False keeps ms open when the zip
            ' stream's Using ends and writes the archive's closing directory, so ms.ToArray below
            ' returns a complete zip.
            Using ms As New MemoryStream
                Using z As New ZipOutputStream(ms)
                    z.IsStreamOwner = False
                    ' Entries are stamped with the current time. With no files chosen, the result
                    ' is a zip with no entries.
                    For Each f In ficheiros
                        z.PutNextEntry(New ZipEntry(f.Item1) With {.DateTime = Date.Now})
                        z.Write(f.Item2, 0, f.Item2.Length)
                        z.CloseEntry()
                    Next
                End Using
                ' The returned log keeps only staff who appear in at least one chosen file; anyone
                ' with no rows in any of them is left out.
                Return Tuple.Create(ms.ToArray, enviados.Values.Where(Function(e) e._FichPessoal OrElse e._FichFaltas OrElse e._FichVencimentos OrElse e._FichTempoServico OrElse e._FichCessacao).ToList)
            End Using
        End Function

        ''' <summary>The month's files, zipped.</summary>
        Public Shared Function GerarZip(IdEscola As Integer, DataExp As DateTime, VersaoSoftware As String, CodEscola As Integer, Ano As Integer, Mes As Integer, AnoEscolar As Integer,
                                        Pessoal As Boolean, Vencimentos As Boolean, Assiduidade As Boolean, TempoServico As Boolean, DataIni As Date, DataFim As Date, Vinculos As List(Of Integer),
                                        UtilizadorLog As String, Cessacao As Boolean, NIFEscola As String, FichCessacaoFuncoes As Boolean, AnoInicioCessacao As Integer, VencimentosProcessados As Boolean) As Byte()
            ' The cessation file is built when either Cessacao or FichCessacaoFuncoes is set. Only
            ' the zip bytes are returned, and the list of staff sent is dropped.
            Return Constroi(IdEscola, CodEscola, Ano, Mes, Pessoal, Vencimentos, Assiduidade, TempoServico, DataIni, DataFim, Vinculos, Cessacao OrElse FichCessacaoFuncoes, AnoInicioCessacao).Item1
        End Function

        ''' <summary>Sends the month's zip to IGEFE with the school's GesEdu sign-in: (IGEFE's report, accepted, zip, staff sent: none when refused).</summary>
        Public Shared Function EnviarFicheiros_V2(IdEscola As Integer, DataExp As DateTime, VersaoSoftware As String, CodEscola As Integer, Ano As Integer, Mes As Integer, AnoEscolar As Integer,
                                                  Pessoal As Boolean, Vencimentos As Boolean, Assiduidade As Boolean, TempoServico As Boolean, DataIni As Date, DataFim As Date, Vinculos As List(Of Integer),
                                                  Cessacao As Boolean, NIFEscola As String, FichCessacaoFuncoes As Boolean, AnoInicioCessacao As Integer, VencimentosProcessados As Boolean,
                                                  LPKPessoal As List(Of Integer)) As Tuple(Of String, Boolean, Byte(), List(Of DTOExpPIGEFELogPessoalEnviado))
            ' Builds exactly the same zip and staff list as GerarZip, from the same arguments.
            Dim r = Constroi(IdEscola, CodEscola, Ano, Mes, Pessoal, Vencimentos, Assiduidade, TempoServico, DataIni, DataFim, Vinculos, Cessacao OrElse FichCessacaoFuncoes, AnoInicioCessacao)
            ' The GesEdu sign-in is read here, and its first and second items are passed on as the
            ' credentials for the upload.
            Dim ges = New EXP_Pessoal_IGEFE.FicheiroIGEFEService().GetDadosGesEdu()
            ' The uploaded name joins "IGEFE_", the school code, the year and the two-digit month.
            ' For example, code 1234 with Mes 3 gives "IGEFE_1234_" & Ano & "03.zip".
            Dim resposta = Global.InovarServices.Pessoal.FicheiroSepaIGEFEService.EnviaIGEFE("pessoal", CStr(CodEscola), "IGEFE_" & CodEscola & "_" & Ano & Mes.ToString("00") & ".zip", r.Item1, ges.Item1, ges.Item2)
            ' The reply is reordered so that its Item2, the report text, comes first and its
            ' Item1, accepted, second. The staff list is returned only when the upload was
            ' accepted, and Nothing otherwise.
            Return Tuple.Create(resposta.Item2, resposta.Item1, r.Item1, If(resposta.Item1, r.Item2, Nothing))
        End Function

    End Class

End Namespace

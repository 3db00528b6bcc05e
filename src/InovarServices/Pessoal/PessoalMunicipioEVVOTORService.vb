Imports System.IO
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports NPOI.XSSF.UserModel

Namespace Global.InovarServices.Pessoal

    ''' <summary>The municipal platforms that take the V08/ADM workbooks and a .txt of absences (EVVOTOR, LORRIRIA): the staff with their municipality number, the two workbooks, the absences file and the table linking each absence to its SS/CGA code.</summary>
    Public Class PessoalMunicipioEVVOTORService

        ''' <summary>A line of the absence → SS/CGA code table.</summary>
        Public Class DtoLigacaoFaltasLORRIRIA
            Public Property _PKFalta As Integer
            Public Property _LetraFalta As String = ""
            Public Property _DescrFalta As String = ""
            Public Property _CodigoSS As String = ""
            Public Property _CodigoCGA As String = ""
        End Class

        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        End Function

        ''' <summary>The staff of the year; E_Mail holds the municipality number, Campo_Extra the export tick. A professional school (EscolaProfissional) lists only its non-teaching staff as well as its teachers under contract: all are listed.</summary>
        Public Function GetListaPessoalExportar(Ano As Integer, EscolaProfissional As Boolean) As List(Of DTOListaPessoal)
            Dim l = New PessoalMunicipiosService().GetListaPessoalExportar(Ano)
            For Each f In l
                f.E_Mail = f.Docente
            Next
            Return l
        End Function

        Private Shared Function Livro(cabecalho As String(), linhas As IEnumerable(Of Object())) As Byte()
            Dim wb As New XSSFWorkbook()
            Dim sh = wb.CreateSheet("Entidade")
            Dim r = sh.CreateRow(0)
            For i = 0 To cabecalho.Length - 1
                r.CreateCell(i).SetCellValue(cabecalho(i))
            Next
            Dim n = 1
            For Each l In linhas
                r = sh.CreateRow(n)
                For i = 0 To l.Length - 1
                    r.CreateCell(i).SetCellValue(Txt(l(i)))
                Next
                n += 1
            Next
            Using ms As New MemoryStream
                wb.Write(ms, True)
                Return ms.ToArray
            End Using
        End Function

        ''' <summary>
        ''' The two workbooks of the ticked staff (Dict value other than 0): V08 (identification) and ADM (situation).
        ''' Item1 lists the staff with no municipality number, and then no workbook is built.
        ''' </summary>
        Public Function BuildFicheirosExportacao(Ano As Integer, Dict As Dictionary(Of Integer, Integer), LogUtilizador As String, progress As Object) As Tuple(Of String, Byte(), Byte())
            Dim pks = Dict.Where(Function(kv) kv.Value <> 0).Select(Function(kv) kv.Key).ToList
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Pessoal, NumeroFuncionarioMunicipio, Nome, NumContribuinte, NumeroSS_DescontaCGA, DataNascimento, Sexo, Docente, IBAN, Numproc, Data_CessacaoFuncao " &
                "FROM Pessoal WHERE PK_Pessoal IN (" & If(pks.Count = 0, "0", String.Join(",", pks)) & ") ORDER BY Nome")
            If progress IsNot Nothing Then progress.SetMinMax(0, dt.Rows.Count)
            Dim erros = String.Join(vbCrLf, dt.Rows.Cast(Of DataRow).Where(Function(r) Trim(Txt(r("NumeroFuncionarioMunicipio"))) = "").Select(Function(r) "Sem número de município: " & Txt(r("Nome"))))
            If erros <> "" Then Return Tuple.Create(Of String, Byte(), Byte())(erros, Nothing, Nothing)
            Dim linhas = dt.Rows.Cast(Of DataRow).ToList
            Dim v08 = Livro({"NumeroMunicipio", "Nome", "NIF", "NISS", "DataNascimento", "Sexo", "Docente", "IBAN"},
                linhas.Select(Function(r) New Object() {r("NumeroFuncionarioMunicipio"), r("Nome"), r("NumContribuinte"), r("NumeroSS_DescontaCGA"),
                    If(IsDBNull(r("DataNascimento")), "", CDate(r("DataNascimento")).ToString("dd-MM-yyyy")), r("Sexo"), r("Docente"), r("IBAN")}))
            Dim adm = Livro({"NumeroMunicipio", "Processo", "Nome", "Ano", "Situacao", "DataCessacao"},
                linhas.Select(Function(r) New Object() {r("NumeroFuncionarioMunicipio"), r("Numproc"), r("Nome"), Ano,
                    If(IsDBNull(r("Data_CessacaoFuncao")) OrElse CDate(r("Data_CessacaoFuncao")) >= Date.Today, "Ativo", "Cessado"),
                    If(IsDBNull(r("Data_CessacaoFuncao")), "", CDate(r("Data_CessacaoFuncao")).ToString("dd-MM-yyyy"))}))
            If progress IsNot Nothing Then progress.ReportProgress(dt.Rows.Count, "", "")
            Return Tuple.Create("", v08, adm)
        End Function

        ''' <summary>
        ''' The absences .txt: "nº município;data;código SS ou CGA;dias;horas" per absence, the code from the link
        ''' table (CGA for staff whose SS/CGA number is a CGA one, i.e. not 11 digits). AusEvsJust keeps only the
        ''' justified ones (those with a code). With Atualiza they are recorded as sent.
        ''' </summary>
        Public Function GetFaltasParaMunicipio(LFunc As List(Of DTOListaPessoal), DataInicio As Date, DataFim As Date, AusEvsJust As Boolean, Atualiza As Boolean) As List(Of String)
            Dim pks = LFunc.Select(Function(f) f.PK_Pessoal).ToList
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT ff.PK_FaltaFuncionario, p.NumeroFuncionarioMunicipio, p.NumeroSS_DescontaCGA, DATE(ff.Data_Falta) AS Data, f.Letra, l.CodigoSS, l.CodigoCGA, " &
                ImpressoesService.DiasDaFalta("ff") & " AS Dias, COALESCE(ff.Horas, 0) AS Horas " &
                "FROM FaltasFuncionario ff JOIN Pessoal p ON p.PK_Pessoal = ff.Id_Funcionario LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                "LEFT JOIN LigacaoFaltasLORRIRIA l ON l.FK_Falta = ff.Id_Falta " &
                "WHERE ff.Id_Funcionario IN (" & If(pks.Count = 0, "0", String.Join(",", pks)) & ") AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2 ORDER BY p.Nome, ff.Data_Falta",
                SQL.Parameter("d1", DataInicio.Date), SQL.Parameter("d2", DataFim.Date))
            Dim res As New List(Of String)
            Dim enviadas As New List(Of Integer)
            For Each r As DataRow In dt.Rows
                Dim cga = Txt(r("NumeroSS_DescontaCGA")).Trim.Length <> 11
                Dim codigo = If(cga, Txt(r("CodigoCGA")), Txt(r("CodigoSS")))
                If AusEvsJust AndAlso codigo = "" Then Continue For
                res.Add(String.Join(";", Txt(r("NumeroFuncionarioMunicipio")), CDate(r("Data")).ToString("dd-MM-yyyy"), If(codigo = "", Txt(r("Letra")), codigo),
                                    CDec(r("Dias")).ToString("0.##", Globalization.CultureInfo.InvariantCulture), CDec(r("Horas")).ToString("0.##", Globalization.CultureInfo.InvariantCulture)))
                enviadas.Add(CInt(r("PK_FaltaFuncionario")))
            Next
            If Atualiza AndAlso enviadas.Count > 0 Then
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FaltasFuncionario SET _DataEnvioMunicipio = NOW() WHERE PK_FaltaFuncionario IN (" & String.Join(",", enviadas) & ")")
            End If
            Return res
        End Function

        ''' <summary>Every absence type with its SS and CGA codes (empty when not yet linked).</summary>
        Public Function GetTabelaLigacaoFaltasLORRIRIA() As List(Of DtoLigacaoFaltasLORRIRIA)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT f.Pk_Falta, f.Letra, f.Descr, l.CodigoSS, l.CodigoCGA FROM Faltas f LEFT JOIN LigacaoFaltasLORRIRIA l ON l.FK_Falta = f.Pk_Falta ORDER BY f.Letra").Rows.Cast(Of DataRow).Select(
                Function(r) New DtoLigacaoFaltasLORRIRIA With {._PKFalta = CInt(r(0)), ._LetraFalta = Txt(r(1)), ._DescrFalta = Txt(r(2)), ._CodigoSS = Txt(r(3)), ._CodigoCGA = Txt(r(4))}).ToList
        End Function

        Public Sub SaveTabelaLigacaoFaltasLORRIRIA(Lista As List(Of DtoLigacaoFaltasLORRIRIA), LogUtilizador As String)
            For Each l In Lista
                SQL.X(SQL.BdItem.Pessoal, "REPLACE INTO LigacaoFaltasLORRIRIA (FK_Falta, CodigoSS, CodigoCGA) VALUES (@f, @ss, @cga)",
                      SQL.Parameter("f", l._PKFalta), SQL.Parameter("ss", If(l._CodigoSS, "")), SQL.Parameter("cga", If(l._CodigoCGA, "")))
            Next
        End Sub
    End Class
End Namespace

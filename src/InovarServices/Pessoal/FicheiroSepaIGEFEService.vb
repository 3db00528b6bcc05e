Imports System.IO
Imports System.Net
Imports System.Xml.Linq
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The month's salary transfers as SEPA credit transfer files (pain.001.001.03), one per funding source (FF), zipped,
    ''' saved in the export log and, when asked, sent to IGEFE (the service at the setting IGEFEUrl).
    ''' </summary>
    Public Class FicheiroSepaIGEFEService

        ''' <summary>
        ''' The pain.001.001.03 namespace qualifies every element built here and every element
        ''' searched for when a file is read back in GetFicheiroXMLEnviado. The schema set is also
        ''' keyed on its NamespaceName, so a document in any other namespace would neither validate
        ''' nor be read back.
        ''' </summary>
        Private Shared ReadOnly Pain As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"

        ''' <summary>
        ''' Turns Nothing or DBNull into "" and any other value into its ToString, so the DTO text
        ''' fields filled from database cells never hold Nothing.
        ''' </summary>
        Private Shared Function Txt(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        End Function

        ''' <summary>The month's export: the values last used for it, else the school's code and account; and every file saved or sent for the month.</summary>
        Public Function DaDadosExportacaoIGEFESEPA(IDEscola As Integer, Ano As Integer, Mes As Integer) As DTOExpIGEFESepa
            ' The school's own code, IBAN, SWIFT/BIC and name (used as the reference) are read by
            ' column position 0 to 3. They are only defaults, overwritten below when the month
            ' already has an export.
            Dim e = SQL.Q(SQL.BdItem.Pessoal, "SELECT CodigoEscolaMISI, Iban, Swift_Bic, NomeEscola FROM Escola WHERE PK_Escola = @e", SQL.Parameter("e", IDEscola))
            Dim d As New DTOExpIGEFESepa
            If e.Rows.Count > 0 Then
                d._CodigoEscola = Txt(e.Rows(0)(0)) : d._Iban = Txt(e.Rows(0)(1)) : d._BicSwift = Txt(e.Rows(0)(2)) : d._ReferenciaEscola = Txt(e.Rows(0)(3))
            End If
            ' At most one row comes back: the school's newest export of that year and month,
            ' joined to that export's newest log line. The LEFT JOIN keeps an export that has no
            ' log yet, and then the log columns are DBNull.
            Dim ultimo = SQL.Q(SQL.BdItem.Pessoal, "SELECT x.PK_ExportacaoIGEFESepa, x.CodigoEscola, l.Iban, l.Swift, l.Referencia, l.DataRD FROM ExportacaoIGEFESepa x " &
                "LEFT JOIN ExportacaoIGEFESepaLOG l ON l.FK_ExportacaoIGEFESepa = x.PK_ExportacaoIGEFESepa WHERE x.FK_Escola = @e AND x.Ano = @a AND x.Mes = @m " &
                "ORDER BY x.PK_ExportacaoIGEFESepa DESC, l.PK_ExportacaoIGEFESepaLOG DESC LIMIT 1", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            If ultimo.Rows.Count > 0 Then
                Dim r = ultimo.Rows(0)
                d._PKExpIGEFESepa = CInt(r(0))
                ' An empty stored code keeps the school's code read above.
                If Txt(r(1)) <> "" Then d._CodigoEscola = Txt(r(1))
                ' In a single-line If, every statement after Then is conditional. The bank values
                ' and DataRD are therefore taken from the log together, and only when the log
                ' row's Iban is not null.
                If Not IsDBNull(r(2)) Then d._Iban = Txt(r(2)) : d._BicSwift = Txt(r(3)) : d._ReferenciaEscola = Txt(r(4)) : d._DataDR = CDate(r(5))
                ' The list covers the logs of every export of the same school, year and month, not
                ' only this one (see DaLOGExpIGEFESEPA).
                d._LogExportacao = DaLOGExpIGEFESEPA(d._PKExpIGEFESepa)
            End If
            Return d
        End Function

        ''' <summary>A new export of the month; its id.</summary>
        Public Function GravaExportacaoIGEFESEPA(IDEscola As Integer, Ano As Integer, Mes As Integer, CodigoEscola As String, UtilizadorLog As String) As Integer
            ' DataExportacao comes from NOW() on the database server, not from the application's
            ' clock.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportacaoIGEFESepa (FK_Escola, Ano, Mes, CodigoEscola, DataExportacao, UtilizadorLog) VALUES (@e, @a, @m, @c, NOW(), @u)",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("c", CodigoEscola), SQL.Parameter("u", UtilizadorLog))
            ' The new id is read back as the highest export key of the school rather than returned
            ' by the insert itself.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(PK_ExportacaoIGEFESepa) FROM ExportacaoIGEFESepa WHERE FK_Escola = @e", SQL.Parameter("e", IDEscola)).Rows(0)(0))
        End Function

        ''' <summary>(folder, zip name, software version) of an FF's file: SEPA_&lt;school&gt;_&lt;yyyyMM&gt;_FF&lt;ff&gt;.zip.</summary>
        Public Function GetCaminho_NomeZip_VersaoSoftware_IGEFESepa(Caminho As String, Mes As Integer, Ano As Integer, CodigoEscola As String, Versao As String, FF As Integer) As Tuple(Of String, String, String)
            ' Example: school code C, year Y, Mes 3 and FF 111 give "SEPA_C_Y03_FF111.zip",
            ' because the month is padded to two digits. Caminho and Versao are passed through
            ' unchanged.
            Return Tuple.Create(Caminho, "SEPA_" & CodigoEscola & "_" & Ano & Mes.ToString("00") & "_FF" & FF & ".zip", Versao)
        End Function

        ''' <summary>The amount a line pays under an FF: its own column for 111/123/242, else the whole amount of lines of that FF.</summary>
        Private Shared Function Valor(l As DTOLinhaFicheiroBanco, FF As Integer) As Double
            ' FFs 111, 123 and 242 have their own amount columns, so one line can pay under
            ' several of them. Any other FF pays the line's whole Valor_Receber, but only when the
            ' line's Fonte_Financiamento equals that FF; otherwise it pays 0.
            Select Case FF
                Case 111 : Return l.Valor_111Receber
                Case 123 : Return l.Valor_123Receber
                Case 242 : Return l.Valor_242Receber
                Case Else : Return If(l.Fonte_Financiamento = FF, l.Valor_Receber, 0)
            End Select
        End Function

        ''' <summary>
        ''' Builds the pain.001.001.03 file of the FFs' transfers, checks it against the schema when the .xsd is there, zips it and,
        ''' with Enviar, sends the zip to IGEFE. Returns (report, success, FF, zip name, zip).
        ''' </summary>
        Public Function GenerateAndSendOrSaveFicheiro_V2(IDEscola As Integer, DataExp As DateTime, VersaoSoftware As String, CodigoEscola As String, Ano As Integer, Mes As Integer,
                                                         NifEscola As String, ReferenciaEscola As String, Iban As String, Swift As String, DataTransferencia As Date,
                                                         Linhas As List(Of DTOLinhaFicheiroBanco), FFs As List(Of Integer), CaminhoXSD As String, Enviar As Boolean,
                                                         CodigoDGT As String, NumeroDGT As String, NomeZip As String) As Tuple(Of String, Boolean, Integer, String, Byte())
            ' Only the first FF of the list is reported back and used in the messages and the
            ' MsgId. An empty list gives 0.
            Dim ff = FFs.FirstOrDefault()
            ' Each line's amount is summed over all the given FFs, and lines whose sum rounds to
            ' 0.00 or less are dropped. Example: 500.004 under FFs {111} rounds to 500.00 and
            ' stays, while 0.004 rounds to 0.00 and is dropped.
            Dim pagos = Linhas.Select(Function(l) Tuple.Create(l, FFs.Sum(Function(f) Valor(l, f)))).Where(Function(t) Math.Round(t.Item2, 2) > 0).ToList
            ' With nothing to pay, no XML or zip is built. The result is failure, the message, the
            ' FF, the name and a zip of Nothing.
            If pagos.Count = 0 Then Return Tuple.Create(Of String, Boolean, Integer, String, Byte())("Não há transferências para a FF " & ff, False, ff, NomeZip, Nothing)
            ' CtrlSum adds the already-rounded amounts, so it equals the sum of the InstdAmt
            ' values written. Example: 0.333 and 0.333 give 0.33 + 0.33 = 0.66, not the 0.67 that
            ' rounding 0.666 would give.
            Dim total = Math.Round(pagos.Sum(Function(t) Math.Round(t.Item2, 2)), 2)
            ' The invariant culture writes amounts with a dot as the decimal separator, whatever
            ' the server's culture.
            Dim inv = Globalization.CultureInfo.InvariantCulture
            ' The MsgId is DGT code plus number, school code, yyyyMM and FF. It is also used as
            ' the PmtInfId and as the prefix of every EndToEndId.
            Dim msgId = (CodigoDGT & NumeroDGT & "-" & CodigoEscola & "-" & Ano & Mes.ToString("00") & "-FF" & ff)
            ' A single PmtInf block holds all the transfers. NbOfTxs and CtrlSum appear both in
            ' the group header and in that block. The debtor is the school's account, named by
            ' ReferenciaEscola, with the NIF identifying the initiating party. Spaces are stripped
            ' from the IBANs. EndToEndIds are numbered from 1 in the order of the paid lines.
            Dim doc As New XDocument(New XElement(Pain + "Document", New XElement(Pain + "CstmrCdtTrfInitn",
                New XElement(Pain + "GrpHdr", New XElement(Pain + "MsgId", msgId), New XElement(Pain + "CreDtTm", DataExp.ToString("yyyy-MM-ddTHH:mm:ss")),
                    New XElement(Pain + "NbOfTxs", pagos.Count), New XElement(Pain + "CtrlSum", total.ToString("0.00", inv)),
                    New XElement(Pain + "InitgPty", New XElement(Pain + "Nm", ReferenciaEscola), New XElement(Pain + "Id", New XElement(Pain + "OrgId", New XElement(Pain + "Othr", New XElement(Pain + "Id", NifEscola)))))),
                New XElement(Pain + "PmtInf", New XElement(Pain + "PmtInfId", msgId), New XElement(Pain + "PmtMtd", "TRF"),
                    New XElement(Pain + "NbOfTxs", pagos.Count), New XElement(Pain + "CtrlSum", total.ToString("0.00", inv)),
                    New XElement(Pain + "PmtTpInf", New XElement(Pain + "SvcLvl", New XElement(Pain + "Cd", "SEPA"))),
                    New XElement(Pain + "ReqdExctnDt", DataTransferencia.ToString("yyyy-MM-dd")),
                    New XElement(Pain + "Dbtr", New XElement(Pain + "Nm", ReferenciaEscola)),
                    New XElement(Pain + "DbtrAcct", New XElement(Pain + "Id", New XElement(Pain + "IBAN", Iban.Replace(" ", "")))),
                    New XElement(Pain + "DbtrAgt", New XElement(Pain + "FinInstnId", New XElement(Pain + "BIC", Swift))),
                    New XElement(Pain + "ChrgBr", "SLEV"),
                    pagos.Select(Function(t, i) New XElement(Pain + "CdtTrfTxInf",
                        New XElement(Pain + "PmtId", New XElement(Pain + "EndToEndId", msgId & "-" & (i + 1))),
                        New XElement(Pain + "Amt", New XElement(Pain + "InstdAmt", New XAttribute("Ccy", "EUR"), Math.Round(t.Item2, 2).ToString("0.00", inv))),
                        New XElement(Pain + "CdtrAgt", New XElement(Pain + "FinInstnId", New XElement(Pain + "BIC", t.Item1._BICSWIFTFuncionario))),
                        New XElement(Pain + "Cdtr", New XElement(Pain + "Nm", t.Item1.Nome_Funcionario)),
                        New XElement(Pain + "CdtrAcct", New XElement(Pain + "Id", New XElement(Pain + "IBAN", t.Item1._IBANFuncionario.Replace(" ", "")))),
                        New XElement(Pain + "RmtInf", New XElement(Pain + "Ustrd", "Vencimento " & Mes.ToString("00") & "/" & Ano))))))))
            ' Schema validation runs only when the .xsd exists at CaminhoXSD; otherwise the file
            ' is zipped without being checked.
            If File.Exists(CaminhoXSD) Then
                Dim erros As New List(Of String)
                Dim esquemas As New Xml.Schema.XmlSchemaSet()
                esquemas.Add(Pain.NamespaceName, CaminhoXSD)
                ' The handler collects each validation message, so validation does not stop at the
                ' first error. Any error returns failure with the messages joined by CRLF and no
                ' zip.
                Xml.Schema.Extensions.Validate(doc, esquemas, Sub(o, e) erros.Add(e.Message))
                If erros.Count > 0 Then Return Tuple.Create(Of String, Boolean, Integer, String, Byte())(String.Join(vbCrLf, erros), False, ff, NomeZip, Nothing)
            End If
            Dim zip As Byte()
            Using ms As New MemoryStream
                Using z As New ZipOutputStream(ms)
                    ' With IsStreamOwner set to False, disposing the zip stream writes the zip's
                    ' end records but leaves ms open. That is why ToArray runs after the inner
                    ' Using.
                    z.IsStreamOwner = False
                    ' The zip's single entry is the zip name with an .xml extension, stamped with
                    ' DataExp.
                    z.PutNextEntry(New ZipEntry(Path.ChangeExtension(NomeZip, ".xml")) With {.DateTime = DataExp})
                    doc.Save(z)
                    z.CloseEntry()
                End Using
                zip = ms.ToArray
            End Using
            ' Without Enviar the result is success with an empty report; the zip is still returned
            ' for the caller to save.
            If Not Enviar Then Return Tuple.Create("", True, ff, NomeZip, zip)
            ' The reply (accepted, message) is reordered into the result as message first, then
            ' accepted.
            Dim resposta = EnviaIGEFE("sepa", CodigoEscola, NomeZip, zip)
            Return Tuple.Create(resposta.Item2, resposta.Item1, ff, NomeZip, zip)
        End Function

        ''' <summary>POSTs a zip to IGEFE's operation; (accepted, IGEFE's message). A refused or unreachable call gives (False, the reason).</summary>
        Friend Shared Function EnviaIGEFE(Operacao As String, CodigoEscola As String, NomeFicheiro As String, Zip As Byte(), Optional Utilizador As String = "", Optional Password As String = "") As Tuple(Of Boolean, String)
            ' Failures are returned as (False, text) instead of thrown.
            Try
                Using c As New WebClient
                    c.Headers("Content-Type") = "application/zip"
                    c.Headers("X-Escola") = CodigoEscola
                    c.Headers("X-Ficheiro") = NomeFicheiro
                    ' Basic authentication is added only when a user is given: "user:password" is
                    ' encoded in UTF-8 and then in Base64.
                    If Utilizador <> "" Then c.Headers("Authorization") = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(Utilizador & ":" & Password))
                    ' The URL is the IGEFEUrl setting with Operacao appended and no separator. The
                    ' reply body is read as UTF-8 JSON carrying "sucesso" and "mensagem".
                    Dim j = Newtonsoft.Json.Linq.JObject.Parse(Text.Encoding.UTF8.GetString(c.UploadData(Global.System.Configuration.ConfigurationManager.AppSettings("IGEFEUrl") & Operacao, "POST", Zip)))
                    Return Tuple.Create(CBool(j("sucesso")), CStr(j("mensagem")))
                End Using
            Catch ex As WebException When ex.Response IsNot Nothing
                Using r As New StreamReader(ex.Response.GetResponseStream())
                    Return Tuple.Create(False, r.ReadToEnd())
                End Using
            Catch ex As Exception
                Return Tuple.Create(False, ex.Message)
            End Try
        End Function

        Public Sub GravaExportacaoIGEFESEPALOG(IDExportacao As Integer, Iban As String, Swift As String, Referencia As String, DataRD As Date, VersaoSoftware As String,
                                               EnviouFicheiro As Boolean, EnvioSucesso As Boolean, RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String,
                                               Ficheiro As Byte(), NomeFicheiro As String, Ip As String, Utilizador As String, UtilizadorLog As String, FF As String)
            ' DataEnvio comes from NOW(). The RelatorioEnvio bytes go to the RelatorioErros
            ' column, and the RelatorioEnvioFicheiro text goes to RelatorioEnvio, stored as ""
            ' when Nothing. DaLOGExpIGEFESEPA reads the same mapping back.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO ExportacaoIGEFESepaLOG (FK_ExportacaoIGEFESepa, Iban, Swift, Referencia, DataRD, VersaoSoftware, EnviouFicheiro, EnvioSucesso, " &
                  "RelatorioErros, RelatorioEnvio, Ficheiro, NomeFicheiro, EnderecoIP, Utilizador, UtilizadorLog, FF, DataEnvio) VALUES " &
                  "(@x, @iban, @swift, @ref, @rd, @v, @env, @suc, @rel, @reltxt, @fich, @nome, @ip, @ut, @utlog, @ff, NOW())",
                  SQL.Parameter("x", IDExportacao), SQL.Parameter("iban", Iban), SQL.Parameter("swift", Swift), SQL.Parameter("ref", Referencia), SQL.Parameter("rd", DataRD),
                  SQL.Parameter("v", VersaoSoftware), SQL.Parameter("env", EnviouFicheiro), SQL.Parameter("suc", EnvioSucesso), SQL.Parameter("rel", RelatorioEnvio),
                  SQL.Parameter("reltxt", If(RelatorioEnvioFicheiro, "")), SQL.Parameter("fich", Ficheiro), SQL.Parameter("nome", NomeFicheiro), SQL.Parameter("ip", Ip),
                  SQL.Parameter("ut", Utilizador), SQL.Parameter("utlog", UtilizadorLog), SQL.Parameter("ff", FF))
        End Sub

        ''' <summary>The files saved or sent for the month of the export, newest first.</summary>
        Public Function DaLOGExpIGEFESEPA(IDExportacao As Integer) As List(Of DTOExpIGEFESepaLOG)
            ' The self-join on e finds the given export's school, year and month, then returns the
            ' log lines of every export x of that month, newest first. A repeated export of the
            ' month therefore still lists the earlier files.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT l.* FROM ExportacaoIGEFESepaLOG l JOIN ExportacaoIGEFESepa x ON x.PK_ExportacaoIGEFESepa = l.FK_ExportacaoIGEFESepa " &
                "JOIN ExportacaoIGEFESepa e ON e.FK_Escola = x.FK_Escola AND e.Ano = x.Ano AND e.Mes = x.Mes WHERE e.PK_ExportacaoIGEFESepa = @x ORDER BY l.PK_ExportacaoIGEFESepaLOG DESC",
                SQL.Parameter("x", IDExportacao)).Rows.Cast(Of DataRow).Select(Function(r) New DTOExpIGEFESepaLOG With {
                    ._PKExpIGEFELog = CInt(r("PK_ExportacaoIGEFESepaLOG")), ._DataEnvio = CDate(r("DataEnvio")).ToString("dd-MM-yyyy HH:mm"), ._DataRD = CDate(r("DataRD")),
                    ._DescricaoBancoEscola = Txt(r("Referencia")), ._IBANEscola = Txt(r("Iban")), ._SWIFTEscola = Txt(r("Swift")), ._VersaoSoftware = Txt(r("VersaoSoftware")),
                    ._EnviouFicheiro = CBool(r("EnviouFicheiro")), ._EnviouFicheiroComSucesso = CBool(r("EnvioSucesso")),
                    ._RelatorioErros = If(IsDBNull(r("RelatorioErros")), Nothing, CType(r("RelatorioErros"), Byte())), ._RelatorioEnvioFicheiro = Txt(r("RelatorioEnvio")),
                    ._FicheiroExportado = If(IsDBNull(r("Ficheiro")), Nothing, CType(r("Ficheiro"), Byte())), ._NomeFicheiro = Txt(r("NomeFicheiro")),
                    ._EnderecoIP = Txt(r("EnderecoIP")), ._Utilizador = Txt(r("Utilizador")), ._FFEnviada = Txt(r("FF"))}).ToList
        End Function

        ''' <summary>The transfers of a sent file, read back from the XML inside its zip.</summary>
        Public Function GetFicheiroXMLEnviado(Caminho As String, Zip As Byte(), NomeZip As String) As List(Of DTOLinhaFicheiroBanco)
            Dim l As New List(Of DTOLinhaFicheiroBanco)
            ' A zip of Nothing gives an empty list.
            If Zip Is Nothing Then Return l
            Using z As New ZipFile(New MemoryStream(Zip))
                For Each e As ZipEntry In z
                    ' Only entries ending in .xml, in any letter case, are read, and the transfers
                    ' of each such entry are all added.
                    If Not e.Name.EndsWith(".xml", StringComparison.OrdinalIgnoreCase) Then Continue For
                    ' Transfers are found by their namespace-qualified name, so XML in another
                    ' namespace adds no lines.
                    For Each t In XDocument.Load(z.GetInputStream(e)).Descendants(Pain + "CdtTrfTxInf")
                        ' Within each transfer, the first IBAN and the first BIC found are the
                        ' creditor's, since the transfer holds only the creditor's agent and
                        ' account. The amount is parsed with the invariant culture, matching how
                        ' it was written, and goes into Valor_Receber whatever FF it was paid
                        ' under.
                        l.Add(New DTOLinhaFicheiroBanco With {.Nome_Funcionario = t.Element(Pain + "Cdtr").Element(Pain + "Nm").Value,
                            ._IBANFuncionario = t.Descendants(Pain + "IBAN").First.Value, ._BICSWIFTFuncionario = t.Descendants(Pain + "BIC").First.Value,
                            .Valor_Receber = Double.Parse(t.Descendants(Pain + "InstdAmt").First.Value, Globalization.CultureInfo.InvariantCulture)})
                    Next
                Next
            End Using
            Return l
        End Function
    End Class

End Namespace

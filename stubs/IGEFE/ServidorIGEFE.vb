' Stand-in for IGEFE's reception of the schools' files (HTTP on 127.0.0.1): takes the zipped SEPA transfer files (POST sepa) and the monthly staff export (POST pessoal, GesEdu sign-in), checks their shape and answers {"sucesso", "mensagem"}; answers the service time validation asked for the teachers (POST validacao).
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq
Imports Newtonsoft.Json.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorIGEFE
        Inherits ServidorLocal

        Public Sub New(endereco As String)
            MyBase.New(endereco, "IGEFE")
        End Sub

        Private Shared Function Resposta(ok As Boolean, msg As String) As Tuple(Of Integer, String, String)
            Return Tuple.Create(If(ok, 200, 400), "application/json; charset=utf-8", New JObject From {{"sucesso", ok}, {"mensagem", msg}}.ToString())
        End Function

        ''' <summary>The files of a zip by name.</summary>
        Private Shared Function LeZip(zip As Byte()) As Dictionary(Of String, Byte())
            Dim d As New Dictionary(Of String, Byte())
            Using z As New ZipArchive(New MemoryStream(zip), ZipArchiveMode.Read)
                For Each e In z.Entries
                    Using s = e.Open(), ms As New MemoryStream
                        s.CopyTo(ms)
                        d(e.FullName) = ms.ToArray
                    End Using
                Next
            End Using
            Return d
        End Function

        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            If p.Metodo <> "POST" Then Return Resposta(False, "Método não suportado")
            If p.Caminho.TrimStart("/"c).ToLowerInvariant() = "validacao" Then Return Validacao(JObject.Parse(p.Texto))
            If String.IsNullOrEmpty(p.Cabecalhos("X-Escola")) Then Return Resposta(False, "Falta o código da escola")
            Dim ficheiros As Dictionary(Of String, Byte())
            Try
                ficheiros = LeZip(p.Corpo)
            Catch ex As InvalidDataException
                Return Resposta(False, "O pedido não é um zip")
            End Try
            Select Case p.Caminho.TrimStart("/"c).ToLowerInvariant()
                Case "sepa" : Return Sepa(ficheiros)
                Case "pessoal"
                    Dim aut = If(p.Cabecalhos("Authorization"), "")
                    Dim cred = If(aut.StartsWith("Basic "), Text.Encoding.UTF8.GetString(Convert.FromBase64String(aut.Substring(6))), "")
                    If cred.Split(":"c)(0) = "" OrElse Not cred.Contains(":") OrElse cred.EndsWith(":") Then Return Resposta(False, "Credenciais GesEdu em falta ou inválidas")
                    Return Pessoal(ficheiros)
                Case Else : Return Resposta(False, "Operação desconhecida: " & p.Caminho)
            End Select
        End Function

        ''' <summary>A pain.001.001.03 file: the counts and sums must agree and the execution date must be a weekday.</summary>
        Private Shared Function Sepa(ficheiros As Dictionary(Of String, Byte())) As Tuple(Of Integer, String, String)
            Dim xml = ficheiros.Where(Function(f) f.Key.EndsWith(".xml", StringComparison.OrdinalIgnoreCase)).ToList
            If xml.Count <> 1 Then Return Resposta(False, "O zip deve ter um ficheiro XML")
            Dim ns As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"
            Dim doc = XDocument.Load(New MemoryStream(xml(0).Value))
            If doc.Root.Name <> ns + "Document" Then Return Resposta(False, "O XML não é pain.001.001.03")
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Dim txs = doc.Descendants(ns + "CdtTrfTxInf").ToList
            Dim soma = txs.Sum(Function(t) Decimal.Parse(t.Descendants(ns + "InstdAmt").First.Value, inv))
            Dim hdr = doc.Descendants(ns + "GrpHdr").First
            Dim erros As New List(Of String)
            If CInt(hdr.Element(ns + "NbOfTxs").Value) <> txs.Count Then erros.Add("NbOfTxs não corresponde às transferências")
            If Decimal.Parse(hdr.Element(ns + "CtrlSum").Value, inv) <> soma Then erros.Add("CtrlSum não corresponde ao total")
            Dim data = Date.ParseExact(doc.Descendants(ns + "ReqdExctnDt").First.Value, "yyyy-MM-dd", inv)
            If data.DayOfWeek = DayOfWeek.Saturday OrElse data.DayOfWeek = DayOfWeek.Sunday Then erros.Add("Data de execução num fim de semana")
            If txs.Any(Function(t) t.Descendants(ns + "IBAN").First.Value.Length < 15) Then erros.Add("IBAN inválido numa transferência")
            If erros.Count > 0 Then Return Resposta(False, String.Join("; ", erros))
            Return Resposta(True, "Ficheiro " & xml(0).Key & " recebido: " & txs.Count & " transferências, total " & soma.ToString("0.00", inv) & " EUR, execução " & data.ToString("yyyy-MM-dd"))
        End Function

        ''' <summary>The monthly staff export: text files, each with a header line; answers how many lines each had.</summary>
        Private Shared Function Pessoal(ficheiros As Dictionary(Of String, Byte())) As Tuple(Of Integer, String, String)
            If ficheiros.Count = 0 Then Return Resposta(False, "O zip não tem ficheiros")
            Dim partes = ficheiros.OrderBy(Function(f) f.Key).Select(Function(f) f.Key & ": " &
                Math.Max(0, Text.Encoding.UTF8.GetString(f.Value).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length - 1) & " registos")
            Return Resposta(True, "Recebido: " & String.Join(", ", partes))
        End Function
        ''' <summary>The service time validation asked for a year: each teacher of the request comes back, for that year, as received for analysis (no reasons yet); a request without teachers is refused.</summary>
        Private Shared Function Validacao(pedido As JObject) As Tuple(Of Integer, String, String)
            Dim docentes = If(TryCast(pedido("docentes"), JArray), New JArray)
            Dim ano = CInt(pedido("ano"))
            Dim resposta As New JArray(docentes.Select(Function(d) New JObject From {
                {"nif", d("nif")}, {"sucesso", CStr(d("nif")).Length = 9}, {"mensagem", If(CStr(d("nif")).Length = 9, "Pedido recebido", "NIF inválido")},
                {"docentes", New JArray(New JObject From {{"nif", d("nif")}, {"nome", d("nome")}, {"processo", d("processo")}, {"escalao", ""}, {"dataInicioEscalao", ""},
                    {"recuperacao", New JArray(New JObject From {{"ano", ano}, {"estado", "Em análise"}, {"motivos", New JArray()}})}})}}))
            If docentes.Count = 0 Then Return Tuple.Create(400, "application/json; charset=utf-8", "[]")
            Return Tuple.Create(200, "application/json; charset=utf-8", resposta.ToString())
        End Function
    End Class
End Namespace

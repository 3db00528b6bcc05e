Imports System.Net
Imports System.Text
Imports InovarMais.Core
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace WebAPI
    ''' <summary>The sends to the municipality's absences platform (SIGA), with the token SetToken keeps in the instance.</summary>
    Partial Public Class Send_FaltasPessoal

        ''' <summary>The token SetToken got; the sends use it.</summary>
        Public Property Token As String = ""

        ''' <summary>
        ''' Sends one JSON request to the absences platform and returns (HTTP status code, response
        ''' body text). Error statuses come back as values rather than exceptions, so every caller
        ''' decides what counts as success by checking Item1.
        ''' </summary>
        Friend Shared Function PedidoSIGA(url As String, metodo As String, Optional corpo As Object = Nothing, Optional token As String = "") As Tuple(Of Integer, String)
            Dim req = DirectCast(WebRequest.Create(url), HttpWebRequest)
            req.Method = metodo
            req.Accept = "application/json"
            ' An empty token sends no Authorization header at all. A non-empty one is sent as a
            ' Bearer credential.
            If token <> "" Then req.Headers("Authorization") = "Bearer " & token
            If corpo IsNot Nothing Then
                ' The body must be serialized and written to the request stream before GetResponse
                ' is called. A call without a body sends no content type.
                Dim b = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(corpo))
                req.ContentType = "application/json; charset=utf-8"
                Using s = req.GetRequestStream()
                    s.Write(b, 0, b.Length)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = DirectCast(req.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                resp = DirectCast(ex.Response, HttpWebResponse)
            End Try
            Using resp
                Using r As New IO.StreamReader(resp.GetResponseStream())
                    Return Tuple.Create(CInt(resp.StatusCode), r.ReadToEnd())
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Asks the platform to delete the absences sent before (successfully) that are gone here or now have a justification
        ''' attached (they are sent again with it). Returns their FaltasFuncionario ids; throws when the platform refuses.
        ''' </summary>
        Public Function SendFaultDeleted(BaseURL As String, DataIni As Date, DataFim As Date, CodigoEscolaMISI As String, Token As String) As List(Of Integer)
            ' Picks logged sends that succeeded, are not yet marked deleted and fall within the
            ' date range. From those it keeps an absence whose FaltasFuncionario row is gone (the
            ' LEFT JOIN yields NULL), or one sent without an attachment that now has one. DISTINCT
            ' keeps each absence once even when the log holds several entries for it.
            Dim ids = SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT e.FKFaltaFuncionario FROM LogFaltasEnviadasSIGA e LEFT JOIN FaltasFuncionario ff ON ff.PK_FaltaFuncionario = e.FKFaltaFuncionario " &
                "WHERE e.Sucesso = 1 AND e.Apagada = 0 AND DATE(e.DataFalta) BETWEEN @d1 AND @d2 AND (ff.PK_FaltaFuncionario IS NULL OR " &
                "(e.ComAnexo = 0 AND EXISTS (SELECT 1 FROM AnexoFalta a WHERE a.Fk_FaltaFuncionario = e.FKFaltaFuncionario)))",
                SQL.Parameter("d1", DataIni.Date), SQL.Parameter("d2", DataFim.Date)).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
            ' Nothing to delete means no request is made.
            If ids.Count = 0 Then Return ids
            ' A non-empty Token argument overrides the token kept by SetToken.
            Dim r2 = PedidoSIGA(BaseURL.TrimEnd("/"c) & "/api/faults/delete", "POST", New FaultDelete With {.misiSede = CodigoEscolaMISI, .idsExternalFaults = ids}, If(String.IsNullOrEmpty(Token), Me.Token, Token))
            If r2.Item1 <> 200 Then Throw New WebException("SIGA recusou apagar as faltas: " & r2.Item2)
            Return ids
        End Function

        ''' <summary>Sends the justifications attached after their absence was sent. Returns the FaltasFuncionario ids completed.</summary>
        Public Function SendAnexosFaltaPosteriores(BaseURL As String, DataIni As Date, DataFim As Date, CodigoEscolaMISI As String, Token As String) As List(Of Integer)
            ' One row per attachment, so an absence with two attachments causes two requests. The
            ' NOT EXISTS skips absences already listed in LogAnexosPosterioresSIGA.
            Dim anexos = SQL.Q(SQL.BdItem.Pessoal, "SELECT a.Fk_FaltaFuncionario, a.NomeAnexo, a.Anexo FROM AnexoFalta a JOIN LogFaltasEnviadasSIGA e ON e.FKFaltaFuncionario = a.Fk_FaltaFuncionario " &
                "JOIN FaltasFuncionario ff ON ff.PK_FaltaFuncionario = a.Fk_FaltaFuncionario WHERE e.Sucesso = 1 AND e.Apagada = 0 AND e.ComAnexo = 1 " &
                "AND DATE(ff.Data_Falta) BETWEEN @d1 AND @d2 AND NOT EXISTS (SELECT 1 FROM LogAnexosPosterioresSIGA p WHERE p.FKFaltaFuncionario = a.Fk_FaltaFuncionario)",
                SQL.Parameter("d1", DataIni.Date), SQL.Parameter("d2", DataFim.Date))
            Dim ids As New List(Of Integer)
            For Each a As DataRow In anexos.Rows
                Dim id = CInt(a(0))
                Dim r = PedidoSIGA(BaseURL.TrimEnd("/"c) & "/api/faults/" & id & "/justification", "POST",
                             New FaultJustificacao With {.NomeAnexo = a(1).ToString, .Anexo = If(IsDBNull(a(2)), New Byte() {}, CType(a(2), Byte()))}, If(String.IsNullOrEmpty(Token), Me.Token, Token))
                ' A refusal stops the loop and throws, so the caller gets no list for the
                ' attachments already sent before it.
                If r.Item1 <> 200 Then Throw New WebException("SIGA recusou o anexo da falta " & id & ": " & r.Item2)
                ' Keeps each id once even when several attachments of the same absence were sent.
                If Not ids.Contains(id) Then ids.Add(id)
            Next
            Return ids
        End Function

        ''' <summary>Sends one absence; (received, the platform's message or the problem's detail).</summary>
        Public Function SendFault(BaseURL As String, CodigoEscolaMISI As String, NIF As String, Processo As Integer, Nome As String, IDFalta As Integer, DataFalta As String,
                                  Dias As Integer, Horas As Double, NumeroMunicipio As String, Categoria As String, IDFaltaFuncionario As Integer, TemAnexo As Boolean,
                                  DataCriacao As String, CodigoFalta As String) As Tuple(Of Boolean, String)
            Dim f As New Fault With {.nif = NIF, .processNumber = CStr(Processo), .name = Nome, .idFaultType = IDFalta, .faultDate = DataFalta, .days = Dias, .hours = Horas,
                .schoolMISI = CodigoEscolaMISI, .mechanographicNumber = NumeroMunicipio, .professionalCategory = Categoria, .idFaultStaff = IDFaltaFuncionario,
                .hasAttatch = TemAnexo, .faultCreatedOnDate = DataCriacao, .CodeFaultType = CodigoFalta}
            ' Uses only the instance token, so SetToken must have succeeded on this instance
            ' first.
            Dim r = PedidoSIGA(BaseURL.TrimEnd("/"c) & "/api/faults", "POST", f, Me.Token)
            ' On 200 the result is the reply's "message" field, or "" when the field is absent.
            If r.Item1 = 200 Then Return Tuple.Create(True, CStr(If(JObject.Parse(r.Item2)("message"), "")))
            ' Only a body starting with "{" is read as a problem object. For example, a 400 with
            ' {"title":"T","detail":"D"} gives (False, "T: D"), while a 502 with HTML text gives
            ' (False, "HTTP 502 " followed by that text).
            Dim p = If(r.Item2.StartsWith("{"), JsonConvert.DeserializeObject(Of RespostaFault_400)(r.Item2), Nothing)
            Return Tuple.Create(False, If(p Is Nothing, "HTTP " & r.Item1 & " " & r.Item2, p.title & ": " & p.detail))
        End Function
    End Class
End Namespace

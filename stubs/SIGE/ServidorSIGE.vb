' Stand-in for the schools' access control (SIGE/Unicard, HTTP on 127.0.0.1): keeps the accesses the card readers post (POST api/acessos) and answers a staff member's accesses between two dates (GET api/assiduidade).
Imports Newtonsoft.Json.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorSIGE
        Inherits ServidorLocal
        ''' <summary>The accesses received: (NIF, when, access point, direction).</summary>
        Public ReadOnly Acessos As New List(Of Tuple(Of String, Date, String, String))
        ''' <summary>The staff received, by NIF (the last one sent wins).</summary>
        Public ReadOnly Pessoal As New Dictionary(Of String, JObject)

        Public Sub New(endereco As String)
            MyBase.New(endereco, "SIGE")
        End Sub

        Private Shared Function Erro(msg As String) As Tuple(Of Integer, String, String)
            Return Tuple.Create(400, "text/plain; charset=utf-8", msg)
        End Function

        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            Dim partes = p.Caminho.Split("?"c)
            Dim caminho = partes(0).TrimEnd("/"c)
            Dim inv = Globalization.CultureInfo.InvariantCulture
            SyncLock Acessos
                If p.Metodo = "POST" AndAlso caminho = "/api/acessos" Then
                    Dim a = JObject.Parse(p.Texto)
                    Dim d As Date
                    If CStr(a("nif")).Length <> 9 Then Return Erro("NIF inválido")
                    Try
                        d = a("data").ToObject(Of Date)()
                    Catch ex As Exception
                        Return Erro("Data inválida")
                    End Try
                    If CStr(a("sentido")) <> "Entrada" AndAlso CStr(a("sentido")) <> "Saída" Then Return Erro("Sentido inválido")
                    Acessos.Add(Tuple.Create(CStr(a("nif")), d, CStr(a("pontoAcesso")), CStr(a("sentido"))))
                    Return Tuple.Create(200, "application/json; charset=utf-8", "{}")
                End If
                If p.Metodo = "POST" AndAlso caminho = "/api/pessoal" Then
                    Dim f = JObject.Parse(p.Texto)
                    If CStr(f("nif")).Length <> 9 Then Return Erro("NIF inválido")
                    If Trim(CStr(f("processo"))) = "" OrElse Trim(CStr(f("nome"))) = "" Then Return Erro("Processo e nome obrigatórios")
                    Pessoal(CStr(f("nif"))) = f
                    Return Tuple.Create(200, "application/json; charset=utf-8", "{}")
                End If
                If p.Metodo = "GET" AndAlso caminho = "/api/assiduidade" Then
                    Dim q = Web.HttpUtility.ParseQueryString(If(partes.Length > 1, partes(1), ""))
                    Dim ini, fim As Date
                    If Not Date.TryParseExact(q("inicio"), "yyyy-MM-dd", inv, Globalization.DateTimeStyles.None, ini) OrElse
                       Not Date.TryParseExact(q("fim"), "yyyy-MM-dd", inv, Globalization.DateTimeStyles.None, fim) Then Return Erro("Período inválido")
                    Dim lista As New JArray(Acessos.Where(Function(a) a.Item1 = q("nif") AndAlso a.Item2.Date >= ini AndAlso a.Item2.Date <= fim).OrderBy(Function(a) a.Item2).Select(
                        Function(a) New JObject From {{"data", a.Item2.ToString("yyyy-MM-ddTHH:mm:ss", inv)}, {"pontoAcesso", a.Item3}, {"sentido", a.Item4}}))
                    Return Tuple.Create(200, "application/json; charset=utf-8", lista.ToString())
                End If
            End SyncLock
            Return Tuple.Create(404, "text/plain", "Não encontrado")
        End Function
    End Class
End Namespace

' Stand-in for the outside lesson-summaries program (HTTP on 127.0.0.1): keeps the lessons it is told of, with or without their summary (POST api/aulas), and answers the lessons of a period (GET api/aulas).
Imports Newtonsoft.Json.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorSumarios
        Inherits ServidorLocal
        ''' <summary>The lessons received: teacher's NIF, day, start and end (HH:mm), discipline, year, class, whether it has its summary.</summary>
        Public ReadOnly Aulas As New List(Of JObject)

        Public Sub New(endereco As String)
            MyBase.New(endereco, "Sumarios")
        End Sub

        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            Dim partes = p.Caminho.Split("?"c)
            Dim caminho = partes(0).TrimEnd("/"c)
            Dim inv = Globalization.CultureInfo.InvariantCulture
            SyncLock Aulas
                If p.Metodo = "POST" AndAlso caminho = "/api/aulas" Then
                    Dim a = JObject.Parse(p.Texto)
                    Dim d As Date
                    If CStr(a("nif")).Length <> 9 OrElse Not Date.TryParseExact(CStr(a("data")), "yyyy-MM-dd", inv, Globalization.DateTimeStyles.None, d) Then
                        Return Tuple.Create(400, "text/plain; charset=utf-8", "Aula inválida")
                    End If
                    Aulas.Add(a)
                    Return Tuple.Create(200, "application/json; charset=utf-8", "{}")
                End If
                If p.Metodo = "GET" AndAlso caminho = "/api/aulas" Then
                    Dim q = Web.HttpUtility.ParseQueryString(If(partes.Length > 1, partes(1), ""))
                    Dim nifs = If(q("nifs"), "").Split(","c).Where(Function(n) n <> "").ToList
                    Dim lista As New JArray(Aulas.Where(Function(a) String.CompareOrdinal(CStr(a("data")), q("inicio")) >= 0 AndAlso String.CompareOrdinal(CStr(a("data")), q("fim")) <= 0 AndAlso
                                                           (nifs.Count = 0 OrElse nifs.Contains(CStr(a("nif")))) AndAlso (q("semSumario") <> "1" OrElse Not CBool(a("sumario")))).
                                            OrderBy(Function(a) CStr(a("data")) & CStr(a("horaInicio"))))
                    Return Tuple.Create(200, "application/json; charset=utf-8", lista.ToString())
                End If
            End SyncLock
            Return Tuple.Create(404, "text/plain", "Não encontrado")
        End Function
    End Class
End Namespace

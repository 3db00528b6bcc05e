' Stand-in for the municipalities' absences platform (SIGA/eduBOX, REST on 127.0.0.1): per school (path /<MISI code>/), the token and the absences received, deleted or justified, which it keeps.
Imports Newtonsoft.Json.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorSIGA
        Inherits ServidorLocal
        Private ReadOnly _tokens As New Dictionary(Of String, String)
        ''' <summary>The absences received and not deleted, by idFaultStaff.</summary>
        Public ReadOnly Faltas As New Dictionary(Of Integer, JObject)
        ''' <summary>The justifications received, by idFaultStaff.</summary>
        Public ReadOnly Justificacoes As New Dictionary(Of Integer, JObject)

        ''' <summary>Serves at endereco (the setting SIGA_UrlBase); a login is accepted when user and password are not empty.</summary>
        Public Sub New(endereco As String)
            MyBase.New(endereco, "SIGA")
        End Sub

        Private Shared Function Json(estado As Integer, o As JToken) As Tuple(Of Integer, String, String)
            Return Tuple.Create(estado, "application/json; charset=utf-8", o.ToString())
        End Function

        Private Shared Function Problema(detalhe As String) As Tuple(Of Integer, String, String)
            Return Json(400, New JObject From {{"type", "about:blank"}, {"title", "Pedido inválido"}, {"status", 400}, {"detail", detalhe}})
        End Function

        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            Dim partes = p.Caminho.Split("?"c)(0).Trim("/"c).Split("/"c)
            If p.Metodo <> "POST" OrElse partes.Length < 2 Then Return Tuple.Create(404, "text/plain", "Não encontrado")
            Dim misi = partes(0)
            If misi.Length <> 6 OrElse Not misi.All(AddressOf Char.IsDigit) Then Return Problema("Escola " & misi & " sem município associado")
            Dim op = String.Join("/", partes.Skip(1))
            If op = "token" Then
                Dim f = Web.HttpUtility.ParseQueryString(p.Texto)
                If f("grant_type") <> "password" OrElse String.IsNullOrEmpty(f("username")) OrElse String.IsNullOrEmpty(f("password")) Then Return Tuple.Create(401, "text/plain; charset=utf-8", "Credenciais inválidas")
                Dim t = Guid.NewGuid().ToString("N")
                SyncLock _tokens
                    _tokens(t) = misi
                End SyncLock
                Return Json(200, New JObject From {{"access_token", t}, {"token_type", "bearer"}})
            End If
            Dim aut = If(p.Cabecalhos("Authorization"), "")
            If Not aut.StartsWith("Bearer ") OrElse Not _tokens.ContainsKey(aut.Substring(7)) OrElse _tokens(aut.Substring(7)) <> misi Then Return Tuple.Create(401, "text/plain; charset=utf-8", "Token inválido")
            Dim corpo = JToken.Parse(If(p.Texto = "", "{}", p.Texto))
            SyncLock Faltas
                If op = "api/faults" Then
                    For Each campo In {"nif", "faultDate", "schoolMISI", "idFaultStaff"}
                        If String.IsNullOrEmpty(CStr(corpo(campo))) Then Return Problema("Campo obrigatório em falta: " & campo)
                    Next
                    If CStr(corpo("schoolMISI")) <> misi Then Return Problema("A falta é de outra escola: " & CStr(corpo("schoolMISI")))
                    If CStr(corpo("nif")).Length <> 9 Then Return Problema("NIF inválido: " & CStr(corpo("nif")))
                    Dim d As Date
                    If Not Date.TryParseExact(CStr(corpo("faultDate")), "yyyy-MM-dd", Nothing, Globalization.DateTimeStyles.None, d) Then Return Problema("Data da falta inválida")
                    Faltas(CInt(corpo("idFaultStaff"))) = CType(corpo, JObject)
                    Return Json(200, New JObject From {{"message", "Falta " & CStr(corpo("idFaultStaff")) & " de " & CStr(corpo("name")) & " em " & d.ToString("dd-MM-yyyy") & " registada"}})
                ElseIf op = "api/faults/delete" Then
                    For Each id In corpo("idsExternalFaults").Values(Of Integer)()
                        Faltas.Remove(id)
                    Next
                    Return Json(200, New JObject From {{"message", "Apagadas"}})
                ElseIf op.StartsWith("api/faults/") AndAlso op.EndsWith("/justification") Then
                    Dim id = CInt(op.Split("/"c)(2))
                    If Not Faltas.ContainsKey(id) Then Return Problema("Falta " & id & " desconhecida")
                    Justificacoes(id) = CType(corpo, JObject)
                    Return Json(200, New JObject From {{"message", "Justificação recebida"}})
                End If
            End SyncLock
            Return Tuple.Create(404, "text/plain", "Operação desconhecida")
        End Function
    End Class
End Namespace

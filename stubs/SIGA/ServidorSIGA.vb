' Stand-in for the municipalities' absences platform (SIGA, REST/JSON on 127.0.0.1): the directory of base addresses, the token, and the absences received, deleted or justified, which it keeps per school.
Imports Newtonsoft.Json.Linq

Namespace Global.ServidoresLocais

    Public Class ServidorSIGA
        Inherits ServidorLocal
        Private ReadOnly _base As String
        Private ReadOnly _tokens As New Dictionary(Of String, String)
        ''' <summary>The absences received and not deleted, by idFaultStaff.</summary>
        Public ReadOnly Faltas As New Dictionary(Of Integer, JObject)
        ''' <summary>The justifications received, by idFaultStaff.</summary>
        Public ReadOnly Justificacoes As New Dictionary(Of Integer, JObject)

        ''' <summary>Serves the directory and one municipality's platform at endereco; a login is accepted when the password is not empty.</summary>
        Public Sub New(endereco As String)
            MyBase.New(endereco, "SIGA")
            _base = endereco.TrimEnd("/"c) & "/municipio"
        End Sub

        Private Shared Function Json(estado As Integer, o As JToken) As Tuple(Of Integer, String, String)
            Return Tuple.Create(estado, "application/json; charset=utf-8", o.ToString())
        End Function

        Private Shared Function Problema(detalhe As String) As Tuple(Of Integer, String, String)
            Return Json(400, New JObject From {{"type", "about:blank"}, {"title", "Pedido inválido"}, {"status", 400}, {"detail", detalhe}})
        End Function

        Protected Overrides Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)
            Dim caminho = p.Caminho.Split("?"c)(0).TrimEnd("/"c)
            If p.Metodo = "GET" AndAlso caminho.StartsWith("/api/baseurl/") Then
                Dim misi = Uri.UnescapeDataString(caminho.Substring("/api/baseurl/".Length))
                Dim ok = misi.Length = 6 AndAlso misi.All(AddressOf Char.IsDigit)
                Return Json(200, New JObject From {{"isSuccessful", ok}, {"resultOperation", If(ok, 1, 0)}, {"resultObject", If(ok, _base, "")},
                                                   {"message", If(ok, "", "Escola " & misi & " sem município associado")}})
            End If
            If p.Metodo <> "POST" OrElse Not caminho.StartsWith("/municipio/api/") Then Return Tuple.Create(404, "text/plain", "Não encontrado")
            Dim corpo = JToken.Parse(If(p.Texto = "", "{}", p.Texto))
            Dim op = caminho.Substring("/municipio/api/".Length)
            If op = "token" Then
                If CStr(corpo("username")) = "" OrElse CStr(corpo("password")) = "" Then Return Tuple.Create(401, "text/plain; charset=utf-8", "Credenciais inválidas")
                Dim t = Guid.NewGuid().ToString("N")
                SyncLock _tokens
                    _tokens(t) = CStr(corpo("username"))
                End SyncLock
                Return Json(200, New JObject From {{"token", t}})
            End If
            Dim aut = If(p.Cabecalhos("Authorization"), "")
            If Not aut.StartsWith("Bearer ") OrElse Not _tokens.ContainsKey(aut.Substring(7)) Then Return Tuple.Create(401, "text/plain; charset=utf-8", "Token inválido")
            SyncLock Faltas
                If op = "faults" Then
                    For Each campo In {"nif", "faultDate", "schoolMISI", "idFaultStaff"}
                        If String.IsNullOrEmpty(CStr(corpo(campo))) Then Return Problema("Campo obrigatório em falta: " & campo)
                    Next
                    If CStr(corpo("nif")).Length <> 9 Then Return Problema("NIF inválido: " & CStr(corpo("nif")))
                    Dim d As Date
                    If Not Date.TryParseExact(CStr(corpo("faultDate")), "yyyy-MM-dd", Nothing, Globalization.DateTimeStyles.None, d) Then Return Problema("Data da falta inválida")
                    Faltas(CInt(corpo("idFaultStaff"))) = CType(corpo, JObject)
                    Return Json(200, New JObject From {{"message", "Falta " & CStr(corpo("idFaultStaff")) & " de " & CStr(corpo("name")) & " em " & d.ToString("dd-MM-yyyy") & " registada"}})
                ElseIf op = "faults/delete" Then
                    For Each id In corpo("idsExternalFaults").Values(Of Integer)()
                        Faltas.Remove(id)
                    Next
                    Return Json(200, New JObject From {{"message", "Apagadas"}})
                ElseIf op.StartsWith("faults/") AndAlso op.EndsWith("/justification") Then
                    Dim id = CInt(op.Split("/"c)(1))
                    If Not Faltas.ContainsKey(id) Then Return Problema("Falta " & id & " desconhecida")
                    Justificacoes(id) = CType(corpo, JObject)
                    Return Json(200, New JObject From {{"message", "Justificação recebida"}})
                End If
            End SyncLock
            Return Tuple.Create(404, "text/plain", "Operação desconhecida")
        End Function
    End Class
End Namespace

' Common loop of the local stand-ins for the outside services (SIOE, IGEFE, SIGA, SIGE): an HttpListener on 127.0.0.1 that keeps every request it received.
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Global.ServidoresLocais

    ''' <summary>One request as the stand-in received it.</summary>
    Public Class PedidoRecebido
        Public Property Metodo As String
        Public Property Caminho As String
        Public Property Cabecalhos As Specialized.NameValueCollection
        Public Property Corpo As Byte()
        Public ReadOnly Property Texto As String
            Get
                Return Encoding.UTF8.GetString(Corpo)
            End Get
        End Property
    End Class

    ''' <summary>Serves on the address of a setting (http://127.0.0.1:port/...); each request is kept in Recebidos and in the folder recebidos/&lt;name&gt;.</summary>
    Public MustInherit Class ServidorLocal
        Private ReadOnly _listener As New HttpListener
        Private ReadOnly _pasta As String
        Public ReadOnly Recebidos As New List(Of PedidoRecebido)

        Protected Sub New(endereco As String, nome As String)
            Dim u As New Uri(endereco)
            _listener.Prefixes.Add(u.Scheme & "://" & u.Host & ":" & u.Port & "/")
            _pasta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "recebidos", nome)
        End Sub

        ''' <summary>Answers one request: status, content type, body.</summary>
        Protected MustOverride Function Responde(p As PedidoRecebido) As Tuple(Of Integer, String, String)

        Public Sub Start()
            _listener.Start()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Escuta())
        End Sub

        Public Sub [Stop]()
            _listener.Close()
        End Sub

        Private Sub Escuta()
            While _listener.IsListening
                Dim ctx As HttpListenerContext
                Try
                    ctx = _listener.GetContext()
                Catch ex As Exception
                    Return
                End Try
                Threading.ThreadPool.QueueUserWorkItem(Sub() Atende(ctx))
            End While
        End Sub

        Private Sub Atende(ctx As HttpListenerContext)
            Dim r As Tuple(Of Integer, String, String)
            Try
                Dim p As New PedidoRecebido With {.Metodo = ctx.Request.HttpMethod, .Caminho = ctx.Request.Url.PathAndQuery, .Cabecalhos = ctx.Request.Headers}
                Using ms As New MemoryStream
                    ctx.Request.InputStream.CopyTo(ms)
                    p.Corpo = ms.ToArray()
                End Using
                SyncLock Recebidos
                    Recebidos.Add(p)
                    Directory.CreateDirectory(_pasta)
                    File.WriteAllBytes(Path.Combine(_pasta, Recebidos.Count.ToString("0000") & "_" & p.Metodo & ".txt"), Encoding.UTF8.GetBytes(p.Caminho & vbLf & vbLf).Concat(p.Corpo).ToArray())
                End SyncLock
                r = Responde(p)
            Catch ex As Exception
                r = Tuple.Create(500, "text/plain; charset=utf-8", ex.Message)
            End Try
            Dim b = Encoding.UTF8.GetBytes(r.Item3)
            ctx.Response.StatusCode = r.Item1
            ctx.Response.ContentType = r.Item2
            ctx.Response.ContentLength64 = b.Length
            ctx.Response.OutputStream.Write(b, 0, b.Length)
            ctx.Response.Close()
        End Sub
    End Class
End Namespace

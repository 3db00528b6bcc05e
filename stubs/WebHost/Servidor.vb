' Stand-in for the web server (IIS) the program's web parts ran under: an HttpListener on 127.0.0.1 that hands api/ requests to the Nancy engine and the rest (.asmx, .aspx) to ASP.NET (System.Web's ApplicationHost) over the folder of the program.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Web.Hosting

Namespace Global.WebHost

    Public Class Servidor
        Private ReadOnly _listener As New HttpListener
        Private ReadOnly _nancy As Nancy.NancyEngine
        Private ReadOnly _aspnet As AspNetHost

        ''' <summary>Serves on http://127.0.0.1:port/ the Nancy modules of the bootstrapper and the pages of the folder webRoot.</summary>
        Public Sub New(port As Integer, bootstrapper As Nancy.DefaultNancyBootstrapper, webRoot As String)
            _nancy = bootstrapper.GetEngine()
            ' ASP.NET loads the application's assemblies from its bin folder only.
            Dim bin = Directory.CreateDirectory(Path.Combine(webRoot, "bin")).FullName
            For Each f In Directory.GetFiles(webRoot, "*.dll").Concat(Directory.GetFiles(webRoot, "*.exe"))
                Dim destino = Path.Combine(bin, Path.GetFileName(f))
                If Not File.Exists(destino) OrElse File.GetLastWriteTimeUtc(destino) < File.GetLastWriteTimeUtc(f) Then File.Copy(f, destino, True)
            Next
            _aspnet = DirectCast(ApplicationHost.CreateApplicationHost(GetType(AspNetHost), "/", Path.GetFullPath(webRoot)), AspNetHost)
            _listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        End Sub

        ''' <summary>The program's web start: serves the folder of the program on the port of the setting PortaWeb until the process ends.</summary>
        Public Shared Sub Corre(bootstrapper As Nancy.DefaultNancyBootstrapper)
            Dim porta = CInt(System.Configuration.ConfigurationManager.AppSettings("PortaWeb"))
            Call New Servidor(porta, bootstrapper, AppDomain.CurrentDomain.BaseDirectory).Start()
            Console.WriteLine("http://127.0.0.1:" & porta & "/")
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Sub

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
            Try
                Dim pedido = ctx.Request
                Dim corpo As Byte()
                Using ms As New MemoryStream
                    pedido.InputStream.CopyTo(ms)
                    corpo = ms.ToArray()
                End Using
                Dim caminho = pedido.Url.AbsolutePath
                If caminho.StartsWith("/api/", StringComparison.OrdinalIgnoreCase) Then
                    ' The Nancy request gets only the verb, the path and the headers; the body
                    ' read above and the query string are not passed on, whereas Nancy hosted
                    ' under IIS receives both.
                    Dim req As New Nancy.Request With {.Method = pedido.HttpMethod, .Path = caminho}
                    req.Headers.Values.Add(pedido.Headers)
                    Dim resp = _nancy.HandleRequest(req).Response
                    Escreve(ctx, CInt(resp.StatusCode), resp.ContentType, resp.Body)
                Else
                    Dim cabecalhos = pedido.Headers.AllKeys.Select(Function(k) k & ": " & pedido.Headers(k)).ToArray()
                    Dim r = _aspnet.Processa(pedido.HttpMethod, caminho.TrimStart("/"c), pedido.Url.Query.TrimStart("?"c), cabecalhos, corpo, pedido.RemoteEndPoint.Address.ToString())
                    Escreve(ctx, r.Estado, r.TipoConteudo, r.Corpo)
                End If
            Catch ex As Exception
                Try
                    Escreve(ctx, 500, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(ex.ToString()))
                Catch
                    ' The client went away (or the reply was half sent): this request ends here, the others go on.
                    ctx.Response.Abort()
                End Try
            End Try
        End Sub

        Private Shared Sub Escreve(ctx As HttpListenerContext, estado As Integer, tipo As String, corpo As Byte())
            ctx.Response.StatusCode = estado
            If tipo IsNot Nothing Then ctx.Response.ContentType = tipo
            ctx.Response.ContentLength64 = corpo.Length
            ctx.Response.OutputStream.Write(corpo, 0, corpo.Length)
            ctx.Response.Close()
        End Sub
    End Class

    <Serializable>
    Public Class RespostaAspNet
        Public Estado As Integer = 200
        Public TipoConteudo As String
        Public Corpo As Byte()
    End Class

    ''' <summary>Lives in ASP.NET's application domain and runs one request through HttpRuntime.</summary>
    Public Class AspNetHost
        Inherits MarshalByRefObject

        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        Public Function Processa(metodo As String, pagina As String, query As String, cabecalhos As String(), corpo As Byte(), ip As String) As RespostaAspNet
            Dim resposta As New RespostaAspNet
            Using ms As New MemoryStream
                Dim wr As New PedidoAspNet(metodo, pagina, query, cabecalhos, corpo, ip, resposta, ms)
                HttpRuntime.ProcessRequest(wr)
                wr.Terminou.WaitOne(TimeSpan.FromMinutes(2))
                resposta.Corpo = ms.ToArray()
            End Using
            Return resposta
        End Function
    End Class

    ''' <summary>One request for HttpRuntime: verb, headers and body in; status, content type and body out.</summary>
    Friend Class PedidoAspNet
        Inherits SimpleWorkerRequest
        Private ReadOnly _metodo As String, _pagina As String, _corpo As Byte(), _ip As String
        Private ReadOnly _cabecalhos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _resposta As RespostaAspNet, _saida As Stream
        Friend ReadOnly Terminou As New Threading.ManualResetEvent(False)

        Sub New(metodo As String, pagina As String, query As String, cabecalhos As String(), corpo As Byte(), ip As String, resposta As RespostaAspNet, saida As Stream)
            MyBase.New(pagina, query, TextWriter.Null)
            _metodo = metodo : _pagina = pagina : _corpo = corpo : _ip = ip : _resposta = resposta : _saida = saida
            For Each c In cabecalhos
                Dim i = c.IndexOf(":"c)
                _cabecalhos(c.Substring(0, i)) = c.Substring(i + 1).Trim()
            Next
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return _metodo
        End Function

        ' A page in a subfolder is that page, not a path info after the folder.
        Public Overrides Function GetUriPath() As String
            Return HttpRuntime.AppDomainAppVirtualPath.TrimEnd("/"c) & "/" & _pagina
        End Function

        Public Overrides Function GetFilePath() As String
            Return GetUriPath()
        End Function

        ''' <summary>
        ''' Path info is always empty, so a call such as Servico.asmx/Metodo is taken as one file
        ''' path; IIS would split it into the file Servico.asmx and the path info /Metodo.
        ''' </summary>
        Public Overrides Function GetPathInfo() As String
            Return ""
        End Function

        Public Overrides Function GetFilePathTranslated() As String
            Return Path.Combine(HttpRuntime.AppDomainAppPath, _pagina.Replace("/"c, Path.DirectorySeparatorChar))
        End Function

        Public Overrides Function GetRemoteAddress() As String
            Return _ip
        End Function

        Public Overrides Function GetKnownRequestHeader(index As Integer) As String
            Dim v As String = Nothing
            _cabecalhos.TryGetValue(GetKnownRequestHeaderName(index), v)
            Return v
        End Function

        Public Overrides Function GetUnknownRequestHeader(name As String) As String
            Dim v As String = Nothing
            _cabecalhos.TryGetValue(name, v)
            Return v
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return _corpo
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function

        Public Overrides Sub SendStatus(statusCode As Integer, statusDescription As String)
            _resposta.Estado = statusCode
        End Sub

        ''' <summary>
        ''' Of the response headers only Content-Type reaches the client; cookies, Location and the
        ''' other headers ASP.NET sends are dropped here and in SendUnknownResponseHeader, while IIS
        ''' passes them all on.
        ''' </summary>
        Public Overrides Sub SendKnownResponseHeader(index As Integer, value As String)
            If index = HeaderContentType Then _resposta.TipoConteudo = value
        End Sub

        Public Overrides Sub SendUnknownResponseHeader(name As String, value As String)
            If String.Equals(name, "Content-Type", StringComparison.OrdinalIgnoreCase) Then _resposta.TipoConteudo = value
        End Sub

        Public Overrides Sub SendResponseFromMemory(data As Byte(), length As Integer)
            _saida.Write(data, 0, length)
        End Sub

        Public Overrides Sub EndOfRequest()
            Terminou.Set()
        End Sub
    End Class

End Namespace

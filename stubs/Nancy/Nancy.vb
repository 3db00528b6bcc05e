' Stand-in for the Nancy web framework: modules with Get routes ({x} and {x:int} parameters), the request context, negotiated JSON answers (Newtonsoft.Json), module and application Before hooks, stateless authentication.
Imports System.Collections.Specialized
Imports System.Dynamic
Imports System.Reflection
Imports System.Text
Imports Nancy.Responses.Negotiation
Imports Nancy.Security

Namespace Global.Nancy

    Public Enum HttpStatusCode
        OK = 200
        BadRequest = 400
        Unauthorized = 401
        Forbidden = 403
        NotFound = 404
        InternalServerError = 500
    End Enum

    ''' <summary>The request as a module sees it: method, path, query and headers.</summary>
    Public Class Request
        Public Property Method As String
        Public Property Path As String
        Public Property Headers As New RequestHeaders
    End Class

    Public Class RequestHeaders
        Public ReadOnly Values As New NameValueCollection(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Authorization As String
            Get
                Return If(Values("Authorization"), "")
            End Get
        End Property
    End Class

    ''' <summary>The answer the engine hands back to the host.</summary>
    Public Class Response
        Public Property StatusCode As HttpStatusCode = HttpStatusCode.OK
        Public Property ContentType As String = "text/plain; charset=utf-8"
        Public Property Body As Byte() = New Byte() {}
    End Class

    Public Class NancyContext
        Public Property Request As Request
        Public Property Response As Response
        Public Property CurrentUser As IUserIdentity
    End Class

    ''' <summary>Hooks run in order before a route; the first that answers something other than Nothing ends the request with that answer.</summary>
    Public Class Pipeline
        Private ReadOnly _itens As New List(Of Func(Of NancyContext, Object))

        Public Sub AddItemToEndOfPipeline(item As Func(Of NancyContext, Object))
            _itens.Add(item)
        End Sub

        Friend Function Invoke(ctx As NancyContext) As Object
            For Each item In _itens
                Dim r = item(ctx)
                If r IsNot Nothing Then Return r
            Next
            Return Nothing
        End Function
    End Class

    Public Interface IPipelines
        ReadOnly Property BeforeRequest As Pipeline
    End Interface

    ''' <summary>Route table of one verb: Get("path") = Function(parameters) answer.</summary>
    Public Class RouteBuilder
        Private ReadOnly _modulo As NancyModule

        Friend Sub New(modulo As NancyModule)
            _modulo = modulo
        End Sub

        Default Public WriteOnly Property Item(path As String) As Func(Of Object, Object)
            Set(value As Func(Of Object, Object))
                _modulo.Routes.Add(New KeyValuePair(Of String, Func(Of Object, Object))(JoinPath(_modulo.ModulePath, path), value))
            End Set
        End Property

        Private Shared Function JoinPath(a As String, b As String) As String
            Return (If(a, "").Trim("/"c) & "/" & If(b, "").Trim("/"c)).Trim("/"c)
        End Function
    End Class

    Public MustInherit Class NancyModule
        Friend ReadOnly Routes As New List(Of KeyValuePair(Of String, Func(Of Object, Object)))

        Protected Sub New()
            Me.New("")
        End Sub

        Protected Sub New(modulePath As String)
            Me.ModulePath = modulePath
        End Sub

        Public ReadOnly Property ModulePath As String
        Public Property Context As NancyContext
        Public ReadOnly Property Before As New Pipeline

        Public ReadOnly Property [Get] As RouteBuilder
            Get
                Return New RouteBuilder(Me)
            End Get
        End Property

        Public ReadOnly Property Negotiate As Negotiator
            Get
                Return New Negotiator(Context)
            End Get
        End Property
    End Class

    ''' <summary>Route parameters by name (r.ano); an {x:int} parameter is an Integer.</summary>
    Friend Class DynamicDictionary
        Inherits DynamicObject
        Friend ReadOnly Valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
            ' An unknown name makes the member access throw here, and the value comes back as the
            ' raw String or Integer. Nancy gives a DynamicDictionaryValue, which is empty when the
            ' name is missing.
            Return Valores.TryGetValue(binder.Name, result)
        End Function
    End Class

    Public Class DefaultNancyBootstrapper
        Implements IPipelines
        Private _engine As NancyEngine

        Public ReadOnly Property BeforeRequest As New Pipeline Implements IPipelines.BeforeRequest

        ''' <summary>Where the application hooks itself in (authentication...).</summary>
        Protected Overridable Sub ApplicationStartup(pipelines As IPipelines)
        End Sub

        ''' <summary>The modules: every concrete NancyModule of the bootstrapper's own assembly.</summary>
        Protected Overridable ReadOnly Property Modules As IEnumerable(Of Type)
            Get
                ' Only concrete modules in the bootstrapper's own assembly are found here. Nancy's
                ' default bootstrapper scans every loaded assembly that references Nancy.
                Return [GetType]().Assembly.GetTypes().Where(Function(t) GetType(NancyModule).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
            End Get
        End Property

        Public Function GetEngine() As NancyEngine
            ' Here the first call runs ApplicationStartup and builds the engine itself. Nancy's
            ' bootstrapper throws unless Initialise was called first.
            If _engine Is Nothing Then
                ApplicationStartup(Me)
                _engine = New NancyEngine(Me, Modules.ToList())
            End If
            Return _engine
        End Function
    End Class

    ''' <summary>Finds the route for a request, runs the hooks and the route (a new module each request, as Nancy does) and writes the answer.</summary>
    Public Class NancyEngine
        Private ReadOnly _pipelines As IPipelines
        Private ReadOnly _modulos As List(Of Type)

        Friend Sub New(pipelines As IPipelines, modulos As List(Of Type))
            _pipelines = pipelines
            _modulos = modulos
        End Sub

        Public Function HandleRequest(request As Request) As NancyContext
            Dim ctx As New NancyContext With {.Request = request}
            Try
                ctx.Response = Responder(ctx)
            Catch ex As Exception
                ctx.Response = ParaResposta(ex.ToString(), ctx)
                ctx.Response.StatusCode = HttpStatusCode.InternalServerError
            End Try
            Return ctx
        End Function

        Private Function Responder(ctx As NancyContext) As Response
            Dim caminho = If(ctx.Request.Path, "").Split("?"c)(0).Trim("/"c)
            For Each t In _modulos
                Dim modulo = DirectCast(Activator.CreateInstance(t), NancyModule)
                ' Any method other than GET finds no route and ends in 404. Nancy answers 405 when
                ' the path matches a route of another verb.
                If Not String.Equals(ctx.Request.Method, "GET", StringComparison.OrdinalIgnoreCase) Then Continue For
                For Each rota In modulo.Routes
                    ' The first route that matches wins, in module and registration order. Nancy
                    ' scores all candidate routes and picks the most specific, so there a literal
                    ' segment beats a parameter, but not here.
                    Dim parametros = Corresponde(rota.Key, caminho)
                    If parametros Is Nothing Then Continue For
                    modulo.Context = ctx
                    ' The application hooks, authentication included, run only once a route has
                    ' matched. In Nancy they run before route resolution, for every request.
                    Dim r = _pipelines.BeforeRequest.Invoke(ctx)
                    If r Is Nothing Then r = modulo.Before.Invoke(ctx)
                    If r Is Nothing Then r = rota.Value(parametros)
                    Return ParaResposta(r, ctx)
                Next
            Next
            Return New Response With {.StatusCode = HttpStatusCode.NotFound}
        End Function

        ''' <summary>The route's parameters when the path matches it (segments compared without case), else Nothing.</summary>
        Private Shared Function Corresponde(rota As String, caminho As String) As DynamicDictionary
            Dim rs = rota.Split("/"c), cs = caminho.Split("/"c)
            If rs.Length <> cs.Length Then Return Nothing
            Dim d As New DynamicDictionary
            For i = 0 To rs.Length - 1
                If rs(i).StartsWith("{") AndAlso rs(i).EndsWith("}") Then
                    Dim partes = rs(i).Trim("{"c, "}"c).Split(":"c)
                    If partes.Length > 1 AndAlso partes(1) = "int" Then
                        Dim n As Integer
                        If Not Integer.TryParse(cs(i), n) Then Return Nothing
                        d.Valores(partes(0)) = n
                    Else
                        d.Valores(partes(0)) = Uri.UnescapeDataString(cs(i))
                    End If
                ElseIf Not String.Equals(rs(i), cs(i), StringComparison.OrdinalIgnoreCase) Then
                    Return Nothing
                End If
            Next
            Return d
        End Function

        Private Shared Function ParaResposta(r As Object, ctx As NancyContext) As Response
            If TypeOf r Is Response Then Return DirectCast(r, Response)
            If TypeOf r Is HttpStatusCode Then Return New Response With {.StatusCode = DirectCast(r, HttpStatusCode)}
            If TypeOf r Is Negotiator Then
                Dim n = DirectCast(r, Negotiator)
                ' The Accept header is never consulted: the body is always JSON, and
                ' WithContentType only changes the header. Nancy negotiates the format.
                Dim resp As New Response With {.StatusCode = n.StatusCode, .ContentType = If(n.ContentType, "application/json")}
                If n.Model IsNot Nothing Then resp.Body = Encoding.UTF8.GetBytes(Newtonsoft.Json.JsonConvert.SerializeObject(n.Model))
                Return resp
            End If
            ' Any other object, a model included, becomes its ToString text sent as HTML. Nancy
            ' treats only a String that way and negotiates other models.
            Return New Response With {.ContentType = "text/html; charset=utf-8", .Body = Encoding.UTF8.GetBytes(If(r, "").ToString())}
        End Function
    End Class

End Namespace

Namespace Global.Nancy.Responses.Negotiation

    ''' <summary>What a route answers: status, content type and the model that is written as JSON.</summary>
    Public Class Negotiator
        Public ReadOnly Property Context As Nancy.NancyContext
        Public Property StatusCode As Nancy.HttpStatusCode = Nancy.HttpStatusCode.OK
        Public Property ContentType As String
        Public Property Model As Object

        Public Sub New(context As Nancy.NancyContext)
            Me.Context = context
        End Sub

        Public Function WithStatusCode(code As Nancy.HttpStatusCode) As Negotiator
            StatusCode = code
            Return Me
        End Function

        Public Function WithContentType(contentType As String) As Negotiator
            Me.ContentType = contentType
            Return Me
        End Function

        Public Function WithModel(model As Object) As Negotiator
            Me.Model = model
            Return Me
        End Function
    End Class

End Namespace

Namespace Global.Nancy.Security

    Public Interface IUserIdentity
        ReadOnly Property UserName As String
        ReadOnly Property Claims As IEnumerable(Of String)
    End Interface

    Public Module ModuleSecurity
        ''' <summary>The module answers 401 to a request with no identity.</summary>
        <System.Runtime.CompilerServices.Extension>
        Public Sub RequiresAuthentication(modulo As Nancy.NancyModule)
            ' Only a missing identity is refused here. Nancy also refuses one whose UserName is
            ' empty.
            modulo.Before.AddItemToEndOfPipeline(Function(ctx) If(ctx.CurrentUser Is Nothing, CObj(Nancy.HttpStatusCode.Unauthorized), Nothing))
        End Sub
    End Module

End Namespace

Namespace Global.Nancy.Authentication.Stateless

    Public Class StatelessAuthenticationConfiguration
        Friend ReadOnly GetUserIdentity As Func(Of Nancy.NancyContext, Nancy.Security.IUserIdentity)

        Public Sub New(getUserIdentity As Func(Of Nancy.NancyContext, Nancy.Security.IUserIdentity))
            Me.GetUserIdentity = getUserIdentity
        End Sub
    End Class

    Public Module StatelessAuthentication
        ''' <summary>Before each request, the identity the configuration finds for it becomes the context's user.</summary>
        Public Sub Enable(pipelines As Nancy.IPipelines, configuration As StatelessAuthenticationConfiguration)
            pipelines.BeforeRequest.AddItemToEndOfPipeline(Function(ctx)
                                                               ctx.CurrentUser = configuration.GetUserIdentity(ctx)
                                                               Return Nothing
                                                           End Function)
        End Sub
    End Module

End Namespace

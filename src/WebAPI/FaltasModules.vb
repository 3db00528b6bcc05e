' Serves a read-only endpoint that returns director notifications about absences, and supplies
' API-key identities for three separate callers. A GET on the module root builds two date windows
' ending today, passes them to Faltas.GetNotificacoesDiretor and wraps the result in an
' ApiResponses envelope. The three identity classes work the same way, each comparing a supplied
' key with its own application setting. Each class's ValidateAuthHeader yields an identity only on
' an exact match, and Nothing otherwise.
Imports Nancy
Imports Nancy.Responses.Negotiation
Imports Nancy.Security

Imports InovarServices
Imports InovarServices.Pessoal

Imports InovarDiretorApi

Namespace WebAPI

    Public Class NotificacoesModule
        Inherits SecuredModule
        Const RootURL As String = "api/DiretorNotificacoes/"

        ''' <summary>
        ''' The base constructor receives the root path, so the empty route below answers at the
        ''' root itself.
        ''' </summary>
        Sub New()
            MyBase.New(RootURL)

            MyBase.Get("") =
            Function(r) Run()

        End Sub

        Private Function Run() As Negotiator
            Dim s As New Faltas

            ' Notification window: midnight five days ago through midnight today. The time of day
            ' is dropped, so two calls on the same day pass the same bounds.
            Dim startDate As Date = DateAdd(DateInterval.Day, -5, Date.Now).Date
            Dim endDate As Date = Date.Now.Date

            ' Processing window: midnight three days ago through midnight today. With today as day
            ' D, this gives D-3..D here and D-5..D above.
            Dim processStartDate As Date = DateAdd(DateInterval.Day, -3, Date.Now.Date).Date
            Dim processEndDate As Date = Date.Now.Date

            Dim res As New ApiResponses(Of NotificacoesDiretor)
            ' Default value that stays in Data if the service call throws before assigning nots.
            Dim nots As New NotificacoesDiretor(0, 0)

            Try

                nots = s.GetNotificacoesDiretor(processStartDate, processEndDate, startDate, endDate)
                res = New ApiResponses(Of NotificacoesDiretor) With {
                    .OK = True,
                    .Message = String.Empty,
                    .Data = nots
                }

            Catch ex As Exception
                ' Failures are reported in the body, not the status. OK is False, and Message
                ' carries the full exception text including its stack trace.
                res = New ApiResponses(Of NotificacoesDiretor) With {
                    .OK = False,
                    .Message = ex.ToString,
                    .Data = nots
                }
            End Try

            ' The status is always 200, so clients must check the OK flag to tell success from
            ' failure.
            Return Negotiate.WithStatusCode(HttpStatusCode.OK).WithContentType("application/json").WithModel(res)

        End Function
    End Class


    Public Class NotificacoesUserIdentity
        Implements IUserIdentity


        ''' <summary>
        ''' Read once, when the class is first used, so a changed setting takes effect only after
        ''' the process restarts.
        ''' </summary>
        Private Shared ReadOnly apiKeyConst As String = System.Configuration.ConfigurationManager.AppSettings("ApiKeyNotificacoes")
        Public IsAuth As Boolean

        ''' <summary>
        ''' A null or empty key is rejected before the comparison. Any key that differs from the
        ''' configured one also yields Nothing.
        ''' </summary>
        Friend Shared Function ValidateAuthHeader(apikey As String) As IUserIdentity
            If String.IsNullOrEmpty(apikey) Then
                Return Nothing
            End If

            If Not apikey = apiKeyConst Then
                Return Nothing
            End If

            Return New NotificacoesUserIdentity With {.IsAuth = True}
        End Function

        ''' <summary>
        ''' Grants no claims, and returns a fresh empty list on each read.
        ''' </summary>
        Public ReadOnly Property Claims As System.Collections.Generic.IEnumerable(Of String) Implements IUserIdentity.Claims
            Get
                Return New List(Of String)
            End Get
        End Property

        Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
            Get
                Return "Notificacoes"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same key check as NotificacoesUserIdentity, but it reads the ApiKeyFaltasRegistar setting
    ''' and reports a different user name.
    ''' </summary>
    Public Class FaltasRegistarUserIdentity
        Implements IUserIdentity


        Private Shared ReadOnly apiKeyConst As String = System.Configuration.ConfigurationManager.AppSettings("ApiKeyFaltasRegistar")
        Public IsAuth As Boolean

        Friend Shared Function ValidateAuthHeader(apikey As String) As IUserIdentity
            If String.IsNullOrEmpty(apikey) Then
                Return Nothing
            End If

            If Not apikey = apiKeyConst Then
                Return Nothing
            End If

            Return New FaltasRegistarUserIdentity With {.IsAuth = True}
        End Function

        Public ReadOnly Property Claims As System.Collections.Generic.IEnumerable(Of String) Implements IUserIdentity.Claims
            Get
                Return New List(Of String)
            End Get
        End Property

        Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
            Get
                Return "RegistarFaltas"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same key check again, reading ApiKeyFaltasDespachar, so each caller type has its own
    ''' separately configured key.
    ''' </summary>
    Public Class FaltasDespacharUserIdentity
        Implements IUserIdentity


        Private Shared ReadOnly apiKeyConst As String = System.Configuration.ConfigurationManager.AppSettings("ApiKeyFaltasDespachar")
        Public IsAuth As Boolean

        Friend Shared Function ValidateAuthHeader(apikey As String) As IUserIdentity
            If String.IsNullOrEmpty(apikey) Then
                Return Nothing
            End If

            If Not apikey = apiKeyConst Then
                Return Nothing
            End If

            Return New FaltasDespacharUserIdentity With {.IsAuth = True}
        End Function

        Public ReadOnly Property Claims As System.Collections.Generic.IEnumerable(Of String) Implements IUserIdentity.Claims
            Get
                Return New List(Of String)
            End Get
        End Property

        Public ReadOnly Property UserName As String Implements IUserIdentity.UserName
            Get
                Return "FaltasDespachar"
            End Get
        End Property
    End Class


End Namespace

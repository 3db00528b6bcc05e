' Stand-in for the multi-factor sign-in dialogs (MfaGUILibrary). The second-factor service is not part of this installation:
' the start-up dialogs hand straight back to the program, and the management screens say so.
Imports System.Windows.Forms

Namespace Global.MfaGUILibrary

    ''' <summary>The supervisor's one-off decision on a profile: taken as made, the caller's continuation runs.</summary>
    Public Class MfaSupervisorDecisaoGlobal
        Private ReadOnly _onDecisaoTomada As Action

        Public Sub New(idPerfil As Integer, idAplicacao As Integer, idUtilizador As Integer, userName As String, ip As String, onDecisaoTomada As Action, nomeApresentacao As String)
            _onDecisaoTomada = onDecisaoTomada
        End Sub

        Public Function ShowDialog() As DialogResult
            _onDecisaoTomada?.Invoke()
            Return DialogResult.OK
        End Function
    End Class

    ''' <summary>The user's second-factor set-up: completes at once, with no set-up result.</summary>
    Public Class SetupMFA
        Private ReadOnly _onCompleted As [Delegate]

        Public Sub New(idUtilizador As Integer, userName As String, nome As String, ip As String, nomeAplicacao As String, onSetupCompleted As [Delegate], onSetupCancelled As Action, extra As Object)
            _onCompleted = onSetupCompleted
        End Sub

        Public Sub GerarMfaSetup(digitos As Integer)
        End Sub

        Public Function ShowDialog() As DialogResult
            _onCompleted?.DynamicInvoke(New Object() {Nothing})
            Return DialogResult.OK
        End Function
    End Class

    Public MustInherit Class MfaIndisponivel
        Inherits Gizmox.WebGUI.Forms.Form

        Protected Sub New(titulo As String, detalhe As String)
            Text = titulo
            Width = 420
            Height = 160
            Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Dock = DockStyle.Fill, .Text = "A autenticação de dois fatores não está disponível nesta instalação." & vbCrLf & detalhe})
        End Sub
    End Class

    ''' <summary>The per-profile configuration screen.</summary>
    Public Class ConfigMfaPerfis
        Inherits MfaIndisponivel

        Public Sub New(nomePrograma As String, ip As String)
            MyBase.New("Configuração MFA dos perfis", nomePrograma)
        End Sub

        Public Sub Populate(programa As [Enum])
        End Sub
    End Class

    ''' <summary>The per-user management screen.</summary>
    Public Class ManageMFA
        Inherits MfaIndisponivel

        Public Sub New(userId As Integer, userLogin As String, loggedUserNome As String, loggedUserIp As String, loggedUserIsSelfManage As Boolean, loggedUserIsAdmin As Boolean, nomeAplicacao As String)
            MyBase.New("Gestão MFA", userLogin)
        End Sub
    End Class

End Namespace

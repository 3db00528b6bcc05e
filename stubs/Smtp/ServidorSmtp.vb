' Stand-in for the school's SMTP server: a plain SMTP listener on 127.0.0.1 that accepts every message (any login) and keeps it, raw, in memory and optionally as .eml files in a folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Global.SmtpStandIn

    Public Class ServidorSmtp
        Private ReadOnly _ouvinte As TcpListener
        Private ReadOnly _pasta As String
        Private _ativo As Boolean = True

        ''' <summary>The messages received, each the raw text after DATA (headers and MIME body).</summary>
        Public ReadOnly Property Mensagens As New List(Of String)
        Public ReadOnly Property Porta As Integer

        ''' <summary>Starts listening on 127.0.0.1:porta (0 picks a free port); pasta, when given, receives each message as an .eml file.</summary>
        Public Sub New(porta As Integer, Optional pasta As String = Nothing)
            _pasta = pasta
            _ouvinte = New TcpListener(IPAddress.Loopback, porta)
            _ouvinte.Start()
            Me.Porta = CType(_ouvinte.LocalEndpoint, IPEndPoint).Port
            Dim t As New Thread(AddressOf Aceita) With {.IsBackground = True}
            t.Start()
        End Sub

        Public Sub [Stop]()
            _ativo = False
            _ouvinte.Stop()
        End Sub

        Private Sub Aceita()
            While _ativo
                Try
                    Dim cli = _ouvinte.AcceptTcpClient()
                    Dim t As New Thread(Sub() Atende(cli)) With {.IsBackground = True}
                    t.Start()
                Catch ex As SocketException
                    Return
                Catch ex As ObjectDisposedException
                    Return
                End Try
            End While
        End Sub

        Private Sub Atende(cli As TcpClient)
            Using cli
                Dim s = cli.GetStream()
                Dim r As New StreamReader(s, Encoding.ASCII)
                Dim w As New StreamWriter(s, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                w.WriteLine("220 127.0.0.1 SMTP")
                Do
                    Dim linha = r.ReadLine()
                    If linha Is Nothing Then Exit Do
                    Dim cmd = linha.ToUpperInvariant()
                    If cmd.StartsWith("EHLO") Then
                        w.WriteLine("250-127.0.0.1") : w.WriteLine("250 AUTH PLAIN LOGIN")
                    ElseIf cmd.StartsWith("AUTH LOGIN") Then
                        ' Any user name and password are accepted.
                        Dim partes = linha.Split(" "c).Length
                        If partes < 3 Then w.WriteLine("334 VXNlcm5hbWU6") : r.ReadLine()
                        w.WriteLine("334 UGFzc3dvcmQ6") : r.ReadLine()
                        w.WriteLine("235 2.7.0 Authentication successful")
                    ElseIf cmd.StartsWith("AUTH PLAIN") Then
                        If linha.Split(" "c).Length < 3 Then w.WriteLine("334 ") : r.ReadLine()
                        w.WriteLine("235 2.7.0 Authentication successful")
                    ElseIf cmd = "DATA" Then
                        ' DATA is answered with 354 at any point of the session, even with no MAIL
                        ' or RCPT before it, whereas RFC 5321 has a server refuse it (503 or 554)
                        ' when no valid sender and recipient were given.
                        w.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim sb As New StringBuilder
                        Do
                            Dim l = r.ReadLine()
                            If l Is Nothing OrElse l = "." Then Exit Do
                            sb.Append(If(l.StartsWith(".."), l.Substring(1), l)).Append(vbCrLf)
                        Loop
                        Guarda(sb.ToString())
                        w.WriteLine("250 2.0.0 Ok: queued")
                    ElseIf cmd = "QUIT" Then
                        w.WriteLine("221 Bye")
                        Exit Do
                    ElseIf cmd.StartsWith("HELO") OrElse cmd.StartsWith("MAIL") OrElse cmd.StartsWith("RCPT") OrElse cmd = "RSET" OrElse cmd = "NOOP" Then
                        ' MAIL and RCPT get 250 without their address being read, so an empty or
                        ' malformed address, or RCPT before MAIL, is accepted here, where RFC 5321
                        ' calls for 501 or 503.
                        w.WriteLine("250 Ok")
                    Else
                        w.WriteLine("502 Command not implemented")
                    End If
                Loop
            End Using
        End Sub

        Private Sub Guarda(texto As String)
            SyncLock Mensagens
                Mensagens.Add(texto)
                If _pasta IsNot Nothing Then
                    Directory.CreateDirectory(_pasta)
                    File.WriteAllText(Path.Combine(_pasta, Date.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & Mensagens.Count & ".eml"), texto)
                End If
            End SyncLock
        End Sub
    End Class

End Namespace

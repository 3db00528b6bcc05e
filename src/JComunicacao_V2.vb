''' <summary>
''' Hosts a single absence-communication control in pnlControlo, choosing the teacher or non-teacher
''' variant by Docente. A save in that control re-raises GravouDados to the owner, then closes and
''' disposes the window.
''' </summary>
Public Class JComunicacao_V2
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados()

    Public Sub PopulateForm(Docente As Boolean, PKComunicacaoFalta As Integer, PKPessoal As Integer, FKPessoalGestor As Integer, EmailPessoalGestor As String, AnoLetivo_Civil As Integer, Bloqueia As Boolean)

        If Docente Then
            'Comunicação de falta
            Dim oControlo As New ComunicacaoDocente_V2()
            AddHandler oControlo.GravouDados, AddressOf FechaJanela
            ' Unlike the other two windows, this passes Nothing instead of a DTO and forwards the
            ' caller's EmailPessoalGestor and Bloqueia unchanged.
            oControlo.PopulateForm(PKComunicacaoFalta, Nothing, PKPessoal, FKPessoalGestor, EmailPessoalGestor, AnoLetivo_Civil, Bloqueia, False, 0)

            pnlControlo.Controls.Add(oControlo)

        Else
            'Comunicação de falta
            Dim oControlo As New ComunicacaoNDocente_V2()
            AddHandler oControlo.GravouDados, AddressOf FechaJanela
            oControlo.PopulateForm(PKComunicacaoFalta, Nothing, PKPessoal, FKPessoalGestor, EmailPessoalGestor, AnoLetivo_Civil, Bloqueia, False, 0)

            pnlControlo.Controls.Add(oControlo)

        End If

    End Sub

    Private Sub FechaJanela()
        RaiseEvent GravouDados()
        Me.Close()
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' Builds a window that stacks two panels in the flow container flControlos: an
''' absence-communication control, chosen as the teacher or non-teacher variant by the Docente flag,
''' and a manager analysis panel. Both receive the same DTO and both have their GravouDados event
''' routed to FechaJanela. A save in either panel therefore re-raises GravouDados to the window's
''' owner and then closes the window.
''' </summary>
Public Class JAnaliseFaltaGestor
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados()

    Public Sub PopulateForm(Docente As Boolean, PKComunicacaoFalta As Integer, DtoComunicacao As InovarServices.DALDTOs.DTOComunicacaoFaltas, PKPessoal As Integer, FKPessoalGestor As Integer, AnoLetivo_Civil As Integer, Bloqueia As Boolean)

        If Docente Then

            Dim oControl As New ComunicacaoDocente_V2
            oControl.SetBackColor(System.Drawing.Color.FromArgb(224, 224, 224))
            AddHandler oControl.GravouDados, AddressOf FechaJanela
            oControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            oControl.Margin = New Gizmox.WebGUI.Forms.Padding(1)
            ' True goes in the slot where JComunicacao_V2 passes Bloqueia, so the caller's
            ' Bloqueia reaches only the AnaliseFaltaGestor panel below.
            oControl.PopulateForm(PKComunicacaoFalta, DtoComunicacao, PKPessoal, FKPessoalGestor, "", AnoLetivo_Civil, True, False, 0)
            flControlos.Controls.Add(oControl)

        Else

            Dim oControl As New ComunicacaoNDocente_V2
            oControl.SetBackColor(System.Drawing.Color.FromArgb(224, 224, 224))
            AddHandler oControl.GravouDados, AddressOf FechaJanela
            oControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            oControl.Margin = New Gizmox.WebGUI.Forms.Padding(1)
            oControl.PopulateForm(PKComunicacaoFalta, DtoComunicacao, PKPessoal, FKPessoalGestor, "", AnoLetivo_Civil, True, False, 0)
            flControlos.Controls.Add(oControl)

        End If

        ' Added after the communication control, so it follows that control in flControlos' flow
        ' order.
        Dim oGestor As New AnaliseFaltaGestor
        AddHandler oGestor.GravouDados, AddressOf FechaJanela
        oGestor.PopulateForm(DtoComunicacao, PKPessoal, Docente, AnoLetivo_Civil, Bloqueia)
        flControlos.Controls.Add(oGestor)

    End Sub

    Private Sub FechaJanela()
        ' The event is raised before Close and Dispose so the owner can react while the form still
        ' exists; nothing should touch the window after a save.
        RaiseEvent GravouDados()
        Me.Close()
        Me.Dispose()
    End Sub

End Class

Imports Gizmox.WebGUI.Forms

''' <summary>
''' Refuses an absence request (every day of it, with the reason), or puts a refused request back
''' to pending so that it can be approved.
''' </summary>
Public Class JAutorizarNaoAutorizarAusencia
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados()

    Private ReadOnly lblPedido As New Label With {.Dock = DockStyle.Top, .Height = 40}
    Private ReadOnly txtObservacoes As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill}
    Private ReadOnly CmdGravar As New Button With {.Dock = DockStyle.Bottom}
    Private _Pedido As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta
    ''' <summary>
    ''' True when the form was opened to refuse the request; False means the request is being put
    ''' back to pending.
    ''' </summary>
    Private _Recusa As Boolean

    Public Sub New()
        Text = "PEDIDO DE AUSÊNCIA"
        Size = New Drawing.Size(480, 300)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(txtObservacoes)
        Controls.Add(lblPedido)
        Controls.Add(CmdGravar)
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
    End Sub

    ''' <summary>EstadoNN refuses the request; EstadoNS returns a refused one to pending.</summary>
    Public Sub PopulateForm(FKPessoal As Integer, Pedido As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta, EstadoNS As Boolean, EstadoNN As Boolean, SoLeitura As Boolean)
        _Pedido = Pedido
        _Recusa = EstadoNN
        ' The label shows the first day, how many days the request covers, and its reason.
        lblPedido.Text = "Pedido de " & Pedido._DiaInicio.ToString("dd-MM-yyyy") & " (" & Pedido._ListaDias.Count & " dia(s))" & vbCrLf & Pedido._MotivoFalta
        CmdGravar.Text = If(EstadoNN, "Não autorizar o pedido", "Voltar a pôr o pedido por tratar")
        ' The note is taken from the first day only, and is blank for a request with no days.
        txtObservacoes.Text = If(Pedido._ListaDias.Count > 0, Pedido._ListaDias(0)._ObservacoesAutorizacao, "")
        ' Saving is possible only on an editable screen in one of the two states. If both flags
        ' are set, _Recusa makes it a refusal.
        CmdGravar.Enabled = Not SoLeitura AndAlso (EstadoNS OrElse EstadoNN)
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' A reason is required only when refusing; putting the request back to pending can have an
        ' empty note.
        If _Recusa AndAlso Trim(txtObservacoes.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Indique o motivo da não autorização.")
            Exit Sub
        End If
        Dim sF As New InovarServices.Pessoal.FaltasService
        For Each d In _Pedido._ListaDias
            ' Every day of the request gets the same state ("N" when refusing, "P" otherwise) and
            ' the same note.
            d.Autorizacao_Falta = If(_Recusa, "N", "P")
            d._ObservacoesAutorizacao = txtObservacoes.Text
            ' Each day is saved separately, together with its own group.
            sF.GravaComunicacaoFaltas(d, True, d._Grupo, UserHelper.LogUtilizadorIP)
        Next
        Close()
        RaiseEvent GravouDados()
    End Sub

End Class

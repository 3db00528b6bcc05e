' Records an authorization decision ("A" or "N") and observations for the one absence
' communication chosen by idComunicacaoFalta, reading the stored record to fill the form and
' saving it with today's date. PopulateForm must run before the form is shown: it keeps the
' person's absence list and identifiers and fills the controls. Saving raises GravouDados. The
' batch button opens JAutorizarFaltasGenerico, and when that form reports it has saved, this form
' closes and raises GravouDadosGlobal.
Imports System.ComponentModel
Public Class JAutorizacaoNaoDocente
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados(ByVal TipoAutorizacao As String, ByVal DataAutorizacao As String)
    Public Event GravouDadosGlobal()

    Private _LFaltasND As List(Of FaltaNaoDocente) = New List(Of FaltaNaoDocente)
    Private _Processo As Integer = 0
    Private _Nome As String = ""
    Private _FKPessoal As Integer = 0

    <Browsable(False)> _
    Public Property idComunicacaoFalta() As Integer

    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal LFaltasND As List(Of FaltaNaoDocente), ByVal Processo As Integer, ByVal Nome As String, ByVal FKPessoal As Integer)
        ' Warnings stay off while the controls are filled, so loading values does not count as an
        ' edit; they are turned back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me._LFaltasND = LFaltasND
        _Processo = Processo
        _Nome = Nome
        _FKPessoal = FKPessoal
        ' A pending entry has a communication, no linked staff absence and no authorization date.
        ' With two pending entries the count is 2 and the button shows; with one it stays hidden.
        btAutorizarGenerico.Visible = _LFaltasND.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso x.DataAutorizacao = "").Count > 1

        FillTextBoxes()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub FillTextBoxes()
        Dim reg As New InovarDal.DALPESSOAL.ComunicacaoFalta(idComunicacaoFalta)

        ' Any stored value other than "A" or "N" leaves both options unchecked, so saving is
        ' refused until one is chosen.
        rdbAutorizo.Checked = reg.Autorizacao = "A"
        rdbNaoAutorizo.Checked = reg.Autorizacao = "N"

        txtObservacoes.Text = reg.ObservacoesAutorizacao
    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        If Not rdbAutorizo.Checked And Not rdbNaoAutorizo.Checked Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Autorização")
            Exit Sub
        End If

        Dim TipoAutorizacao As String = ""
        If rdbAutorizo.Checked Then TipoAutorizacao = "A"
        If rdbNaoAutorizo.Checked Then TipoAutorizacao = "N"

        Dim reg As New InovarDal.DALPESSOAL.ComunicacaoFalta(idComunicacaoFalta)
        reg.Autorizacao = TipoAutorizacao
        reg.ObservacoesAutorizacao = txtObservacoes.Text
        ' Only the date part is stored.
        reg.DataAutorizacao = Date.Now.Date
        reg.Save(UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

        ' Subscribers get "Sim"/"Não" for display, not the stored code.
        RaiseEvent GravouDados(If(TipoAutorizacao = "A", "Sim", "Não"), Date.Now.ToShortDateString)
    End Sub

    Private Sub btInformacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInformacao.Click
        Dim Form As New JFaltasCompletaNaoDocente
        Form.idComunicacaoFalta = idComunicacaoFalta
        Form.idFaltaFuncionario = 0
        Form.PopulateForm(Nothing, _FKPessoal)
        Form.ShowDialog()
    End Sub

    Private Sub JAutorizacaoNaoDocente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The save button is linked to the dirty warning, and the whole form is watched for
        ' changes.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    Private Sub btAutorizarGenerico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAutorizarGenerico.Click
        Dim form As New JAutorizarFaltasGenerico
        ' The handler is attached before the dialog opens, so a batch save also closes this form.
        AddHandler form.GravouAutorizacoes, AddressOf AutorizouGenerico
        form.PopulateForm(_Processo, _Nome, False, Nothing, _LFaltasND, _FKPessoal)
        form.ShowDialog()
    End Sub

    Private Sub AutorizouGenerico()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosGlobal()
    End Sub

End Class

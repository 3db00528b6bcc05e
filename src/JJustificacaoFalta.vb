Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

''' <summary>
''' The written justification of an absence. For a record being made (EmMemoria) it is handed back
''' through GravouDados and saved with the record; for an existing record it is saved here.
''' </summary>
Public Class JJustificacaoFalta
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised after the form has closed, carrying the DTO with the new text whether or not it was
    ''' saved here, so a handler must not touch this form's controls.
    ''' </summary>
    Public Event GravouDados(dto As DTOJustificacaoFalta)

    Private ReadOnly lblDia As New Label With {.Dock = DockStyle.Top, .Height = 24}
    Private ReadOnly txtJustificacao As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill}
    Private ReadOnly CmdGravar As New Button With {.Text = "Gravar", .Dock = DockStyle.Bottom}
    Private _dto As DTOJustificacaoFalta
    Private _EmMemoria As Boolean

    Public Sub New()
        Text = "JUSTIFICAÇÃO DA FALTA"
        Size = New Drawing.Size(520, 320)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(txtJustificacao)
        Controls.Add(lblDia)
        Controls.Add(CmdGravar)
        AddHandler CmdGravar.Click, AddressOf CmdGravar_Click
    End Sub

    Public Sub PopulateForm(idFaltaFuncionario As Integer, PKPessoal As Integer, DataFalta As Date, SoLeitura As Boolean, EmMemoria As Boolean)
        _EmMemoria = EmMemoria
        ' An id of 0 means no stored justification yet, so a new empty DTO is used; any other id
        ' loads the stored one.
        _dto = If(idFaltaFuncionario = 0, New DTOJustificacaoFalta, New InovarServices.Pessoal.FaltasService().GetJustificacaoFalta(idFaltaFuncionario))
        lblDia.Text = "Falta de " & DataFalta.ToString("dd-MM-yyyy")
        txtJustificacao.Text = _dto._Justificacao
        ' In read-only mode the box cannot be edited and the save button is hidden, so
        ' CmdGravar_Click cannot run.
        txtJustificacao.ReadOnly = SoLeitura
        CmdGravar.Visible = Not SoLeitura
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs)
        ' Text of only spaces counts as empty, but valid text is kept untrimmed.
        If Trim(txtJustificacao.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a justificação.")
            Exit Sub
        End If
        _dto._Justificacao = txtJustificacao.Text
        ' The DTO is saved here only when it is not in memory and its _FKFaltaFuncionario is
        ' nonzero; otherwise only the event hands it on.
        If Not _EmMemoria AndAlso _dto._FKFaltaFuncionario <> 0 Then Call New InovarServices.Pessoal.FaltasService().SaveJustificacaoFalta(_dto, UserHelper.LogUtilizadorIP)
        Close()
        RaiseEvent GravouDados(_dto)
    End Sub

End Class

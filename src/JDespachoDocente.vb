' Records a decision (approve, reject or rectify) on one staff absence record, identified by
' idFaltaFuncionario, which callers must set before calling PopulateForm. PopulateForm loads the
' stored decision and notes into the radio buttons and text box. On save, an absence whose group
' still has records without a decision date is handed to a group window. Otherwise the record is
' saved here directly. Every successful path closes and disposes this form, then raises
' GravouLinha with the decision label or GravouVariasLinha.
Imports Pessoal.Utils
Imports InovarDal
Imports InovarServices
Imports Pessoal.Utilizador
Imports Gizmox.WebGUI.Forms

Public Class JDespachoDocente

    Private dirtyWarning As New WarningOnDirty
    Dim ServicoFaltas As New InovarServices.Pessoal.FaltasService

#Region "Interface"

    Private _idFaltaFuncionario As Integer

#End Region

#Region "Properties"

    <System.ComponentModel.Browsable(False)> _
    Public Property idFaltaFuncionario() As Integer
        Get
            Return _idFaltaFuncionario
        End Get
        Set(ByVal value As Integer)
            _idFaltaFuncionario = value
        End Set
    End Property

#End Region

#Region "Eventos"

    Public Event GravouLinha(ByVal TipoDespacho As String)
    Public Event GravouVariasLinha()

#End Region

#Region "Functions"

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        ' Warnings stay off while the stored values are filled in, so the loaded state is not
        ' treated as user edits.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        FillTextBoxes()

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub FillTextBoxes()
        Dim Reg As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)

        'Validar campo Deferido()
        If Reg.DeferidoHasValue Then
            rdbDeferido.Checked = Reg.Deferido
            rdbIndeferido.Checked = Not Reg.Deferido
        End If
        If Reg.RectificarRegistoFaltaHasValue Then
            rdbRectificar.Checked = Reg.RectificarRegistoFalta
        End If

        'Preenche Observações
        txtObservacoes.Text = Reg.InformServicos

    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        'Valida ChekBox
        If (rdbDeferido.Checked = False And rdbIndeferido.Checked = False And rdbRectificar.Checked = False) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Tipo de Deferimento.")
            Exit Sub
        End If

        'Valida se pode decidir individualmente  ou o grupo todos do grupo 
        If ServicoFaltas.DaTotalFaltasComGrupoRegistoSemDataDeferimento(idFaltaFuncionario) > 0 Then

            'Abre o Ecra
            Dim Janela As New Pessoal.JDespacharFaltasDocentes
            Janela.idFaltaFuncionario = idFaltaFuncionario
            Janela.Observacoes_Despacho = txtObservacoes.Text
            Janela.Despacho_Deferido = rdbDeferido.Checked
            If rdbRectificar.Checked Then
                Janela.RectificarFalta = True
            Else
                Janela.RectificarFalta = False
            End If
            ' The group window reports back through these handlers, and both of them close this
            ' form.
            AddHandler Janela.GravouDadosSim, AddressOf GravouDadosSim
            AddHandler Janela.GravouDadosNao, AddressOf GravouDadosNao
            Janela.PopulateForm()
            Janela.ShowDialog()

        Else

            Dim Reg As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)

            ' Rectifying clears the Deferido value. Otherwise Deferido is True for approve and
            ' False for reject.
            If rdbRectificar.Checked = True Then
                Reg.RectificarRegistoFalta = True
                Reg.DeferidoHasValue = False
            Else
                Reg.RectificarRegistoFalta = False
                Reg.Deferido = rdbDeferido.Checked
            End If
            ' Only the date part is stored, so a save at 15:40 records midnight of that day.
            Reg.DataDeferido = Date.Now.Date
            Reg.InformServicos = txtObservacoes.Text
            Reg.Save(LogUtilizadorIP)

            Dim TipoDespacho = ""
            ' Select Case True takes the first checked button in this order; the resulting label
            ' is sent to subscribers.
            Select Case True
                Case rdbDeferido.Checked
                    TipoDespacho = "Deferido"
                Case rdbIndeferido.Checked
                    TipoDespacho = "Indeferido"
                Case rdbRectificar.Checked
                    TipoDespacho = "Rectificar"
            End Select
            Me.Close()
            Me.Dispose()
            ' The event is raised after Close and Dispose, so subscribers receive only the label.
            RaiseEvent GravouLinha(TipoDespacho)
        End If

    End Sub

    Private Sub GravouDadosSim()

        Me.Close()
        Me.Dispose()
        RaiseEvent GravouVariasLinha()
    End Sub

    ''' <summary>
    ''' Even when the group window reports the "not saved" outcome, this still raises GravouLinha
    ''' with the chosen label, just as the direct save does.
    ''' </summary>
    Private Sub GravouDadosNao()

        Dim TipoDespacho = ""
        Select Case True
            Case rdbDeferido.Checked
                TipoDespacho = "Deferido"
            Case rdbIndeferido.Checked
                TipoDespacho = "Indeferido"
            Case rdbRectificar.Checked
                TipoDespacho = "Rectificar"
        End Select
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouLinha(TipoDespacho)
    End Sub

    Private Sub btInformacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInformacao.Click

        Dim idComunicacao As Integer = 0
        Dim RegF As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        ' The linked communication id and the employee id from the same record drive the detail
        ' window.
        idComunicacao = RegF.Fk_ComunicacaoFalta

        Dim Ecra As New Pessoal.JFaltasCompletaDocente
        Ecra.idComunicacaoFalta = idComunicacao
        Ecra.idFaltaFuncionario = idFaltaFuncionario
        Ecra.PopulateForm(Nothing, RegF.Id_Funcionario)
        Ecra.ShowDialog()
    End Sub

    Private Sub JDespachoDocente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Protecção contra "sair sem gravar"
        dirtyWarning.SetWarningControl(CmdGravar)
        ' CmdGravar is registered and the form's controls are hooked so that later edits count as
        ' unsaved changes.
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

#End Region

End Class

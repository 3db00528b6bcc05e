' Records a dispatch decision (approve, reject or rectify) with observations on the absence record
' whose id is in idFaltaFuncionario, which must be set before PopulateForm or any button.
' PopulateForm loads that record while dirty warnings are off. On save, if the service counts
' absences in the record's registration group without a deferral date, the choice is handed to a
' JDespacharFaltasNaoDocentes dialog, whose events close this form and raise GravouVariasLinha or
' GravouLinha. Otherwise the record is saved here and GravouLinha carries the dispatch type.
Imports Gizmox.WebGUI.Common
Imports InovarServices.Pessoal
Imports InovarDal
Imports InovarMais.Core.Tools
Imports Gizmox.WebGUI.Forms

Public Class JDespachoNaoDocente
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Carries "Deferido", "Indeferido" or "Rectificar", taken from the first checked option in
    ''' that order.
    ''' </summary>
    Public Event GravouLinha(ByVal TipoDespacho As String)
    Public Event GravouVariasLinha()

#Region "Variaveis"
    Private dirtyWarning As New WarningOnDirty()

    Dim ServicoFaltas As New FaltasService
#End Region

#Region "Propriedades"
    <System.ComponentModel.Browsable(False)>
    Public Property idFaltaFuncionario As Integer

#End Region

#Region "Metodos Publicos"

    ''' <summary>
    ''' Warnings are disabled first so that filling controls in code does not mark the form as
    ''' changed.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        'Metemos todos os eventos a false para não despoletar eventos indesejados 
        'Enquanto faz o preenchimento do form
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        FillTextBoxes()

        'Formulario vindo do servidor (base de dados)
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Metodos Provados"

    Private Sub FillTextBoxes()
        Dim FaltaFuncionario As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        ' Without a stored decision the approve and reject options keep their designer state.
        If FaltaFuncionario.DeferidoHasValue Then
            rdbDeferido.Checked = FaltaFuncionario.Deferido
            rdbIndeferido.Checked = Not FaltaFuncionario.Deferido
        End If
        ' Set after the decision options, so a stored rectify flag is the last check applied.
        If FaltaFuncionario.RectificarRegistoFaltaHasValue Then
            rdbRectificar.Checked = FaltaFuncionario.RectificarRegistoFalta
        End If
        txtObservacoes.Text = FaltaFuncionario.InformServicos
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If rdbDeferido.Checked = False And rdbIndeferido.Checked = False And rdbRectificar.Checked = False Then
            MostraMessageBox("Validação de Campos", "Não indicou o Tipo de Deferimento.")
            Exit Sub
        End If
        ' A count above zero sends the current choices to the group dialog; this form stays open
        ' until that dialog raises one of its events.
        If ServicoFaltas.DaTotalFaltasComGrupoRegistoSemDataDeferimento(idFaltaFuncionario) > 0 Then
            Dim JDespachoNaoDocente As New JDespacharFaltasNaoDocentes With {
                .idFaltaFuncionario = idFaltaFuncionario,
                .Observacoes_Despacho = txtObservacoes.Text,
                .Despacho_Deferido = rdbDeferido.Checked,
                .RectificarFalta = rdbRectificar.Checked
                }
            AddHandler JDespachoNaoDocente.GravouDadosSim, AddressOf GravouDadosSim
            AddHandler JDespachoNaoDocente.GravouDadosNao, AddressOf GravouDadosNao
            JDespachoNaoDocente.PopulateForm()
            JDespachoNaoDocente.ShowDialog()
            Exit Sub
        End If
        Dim FaltaFuncionario As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        ' Rectifying clears the decision's has-value flag, so no approve or reject is stored;
        ' otherwise Deferido follows the approve option, e.g. reject checked saves Deferido as
        ' False.
        If rdbRectificar.Checked = True Then
            FaltaFuncionario.RectificarRegistoFalta = True
            FaltaFuncionario.DeferidoHasValue = False
        Else
            FaltaFuncionario.RectificarRegistoFalta = False
            FaltaFuncionario.Deferido = rdbDeferido.Checked
        End If
        ' Only the date part is kept; the time is dropped.
        FaltaFuncionario.DataDeferido = DateTime.Now.Date
        FaltaFuncionario.InformServicos = txtObservacoes.Text
        FaltaFuncionario.Save(UserHelper.LogUtilizadorIP)
        ' The type is read from the controls before the form is closed and disposed.
        Dim TipoDespacho As String = ""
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

    ''' <summary>
    ''' Runs when the group dialog reports several records saved.
    ''' </summary>
    Private Sub GravouDadosSim()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouVariasLinha()
    End Sub

    ''' <summary>
    ''' Runs on the group dialog's other outcome and reports only this record's dispatch type.
    ''' </summary>
    Private Sub GravouDadosNao()
        Dim TipoDespacho As String = ""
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

    Private Sub btInformacao_Click(sender As Object, e As EventArgs) Handles btInformacao.Click
        Dim idComunicacaoFalta As Integer = 0
        ' The record's communication id and employee id feed the full absence view.
        Dim FaltaFuncionario As New DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
        idComunicacaoFalta = FaltaFuncionario.Fk_ComunicacaoFalta
        Dim JFaltasCompletaNaoDocente As New JFaltasCompletaNaoDocente With {
            .idComunicacaoFalta = idComunicacaoFalta,
            .idFaltaFuncionario = idFaltaFuncionario
            }
        JFaltasCompletaNaoDocente.PopulateForm(Nothing, FaltaFuncionario.Id_Funcionario)
        JFaltasCompletaNaoDocente.ShowDialog()
    End Sub

    ''' <summary>
    ''' CmdGravar is the warning control, and every control on this form is tracked for changes.
    ''' </summary>
    Private Sub JDespachoNaoDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub

#End Region

End Class

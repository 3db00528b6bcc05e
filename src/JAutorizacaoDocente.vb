' A dialog that records whether a teacher's absence communication is authorized, saving the
' choice, observations, lesson-plan flag and today's date through ComunicacaoFalta. Callers set
' idComunicacaoFalta, then call PopulateForm, which keeps the absence list and person data and
' loads the stored values. Saving closes the form and raises GravouDados. The bulk path opens
' JAutorizarFaltasGenerico and, when that dialog raises GravouAutorizacoes, closes this form and
' raises GravouDadosGlobal.
Imports InovarServices.Pessoal
Imports InovarDal.DALPESSOAL
Imports InovarMais.Utilizadores

Public Class JAutorizacaoDocente
    Inherits InovarMais.Core.Web.FormBase

    Public Event GravouDados(ByVal TipoAutorizacao As String, ByVal DataAutorizacao As String)
    Public Event GravouDadosGlobal()

    Dim sFalta As New FaltasService
    Dim _LFaltasD As New List(Of FaltaDocente)
    Dim _Processo As Integer = 0
    Dim _Nome As String = ""
    Dim _FKPessoal As Integer = 0

    Private _idComunicacaoFalta As Integer
    <System.ComponentModel.Browsable(False)> _
    Public Property idComunicacaoFalta() As Integer
        Get
            Return _idComunicacaoFalta
        End Get
        Set(ByVal value As Integer)
            _idComunicacaoFalta = value
        End Set
    End Property

    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Dirty warnings are switched off while the controls are filled, so loading stored values does
    ''' not mark the form as changed. FillDados reads idComunicacaoFalta, so that property must be
    ''' set before this call.
    ''' </summary>
    Public Sub PopulateForm(ByVal LFaltasD As List(Of FaltaDocente), ByVal Processo As Integer, ByVal Nome As String, ByVal FKPessoal As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _LFaltasD = LFaltasD
        _Processo = Processo
        _Nome = Nome
        _FKPessoal = FKPessoal

        ' The bulk button appears only when more than one absence is communicated, has no staff
        ' absence record (idFaltaFuncionario 0) and has an empty DataAutorizacao. For example, two
        ' such entries show it and one hides it.
        btAutorizarGenerico.Visible = _LFaltasD.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso x.DataAutorizacao = "").Count > 1

        FillDados()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub FillDados()
        Dim dCC As New ComunicacaoFalta(idComunicacaoFalta)
        ' A stored Autorizacao other than "A" or "N" leaves both radio buttons unchecked, so
        ' saving is refused until one is chosen.
        rdbAutorizo.Checked = dCC.Autorizacao = "A"
        rdbNaoAutorizo.Checked = dCC.Autorizacao = "N"
        ckbEntregouPlanoAulas.Checked = dCC.EntregouPlano
        txtObservacoes.Text = dCC.ObservacoesAutorizacao
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If rdbAutorizo.Checked = False And rdbNaoAutorizo.Checked = False Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Autorização")
            Return
        End If

        Dim _Autorizacao As String = ""
        If rdbAutorizo.Checked = True Then _Autorizacao = "A"
        If rdbNaoAutorizo.Checked = True Then _Autorizacao = "N"

        Dim dCC As New ComunicacaoFalta(idComunicacaoFalta) With {.Autorizacao = _Autorizacao _
                                                                    , .ObservacoesAutorizacao = txtObservacoes.Text _
                                                                    , .DataAutorizacao = Date.Now.Date _
                                                                    , .EntregouPlano = ckbEntregouPlanoAulas.Checked}
        dCC.Save(UserHelper.LogUtilizadorIP)
        Me.Close()
        Me.Dispose()
        
        ' This runs after Close and Dispose. It passes "Sim" or "Não" and today's short date,
        ' matching the values just saved.
        RaiseEvent GravouDados(IIf(_Autorizacao = "A", "Sim", "Não"), Date.Now.ToShortDateString)
    End Sub

    Private Sub btInformacao_Click(sender As Object, e As EventArgs) Handles btInformacao.Click
        Dim jFaltaCompleta As New JFaltasCompletaDocente With {.idComunicacaoFalta = idComunicacaoFalta, .idFaltaFuncionario = 0}
        jFaltaCompleta.PopulateForm(Nothing, _FKPessoal)
        jFaltaCompleta.ShowDialog()
    End Sub

    Private Sub JAutorizacaoDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    Private Sub btAutorizarGenerico_Click(sender As Object, e As EventArgs) Handles btAutorizarGenerico.Click
        Dim jAFG As New JAutorizarFaltasGenerico
        ' The handler is attached before ShowDialog, so a bulk save closes this form as well.
        AddHandler jAFG.GravouAutorizacoes, AddressOf AutorizouGenerico
        jAFG.PopulateForm(_Processo, _Nome, True, _LFaltasD, Nothing, _FKPessoal)
        jAFG.ShowDialog()
    End Sub

    Private Sub AutorizouGenerico()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosGlobal()
    End Sub

End Class

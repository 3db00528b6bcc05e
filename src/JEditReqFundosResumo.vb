' Edits a single numeric value of a funds-request summary record and saves it through
' RequisicaoFundosService. PopulateForm must run first to store the record key, value and caption.
' Saving writes the value, closes the form and then raises GravouDados. The WarningOnDirty helper
' is tied to the save button on Load and is turned off while PopulateForm fills the controls.
Imports i9.Telemetry2
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices.Pessoal

Public Class JEditReqFundosResumo : Inherits FormBase : Implements InovarServices.IConfigureAccess

    Public Event GravouDados()

    Private _PKRegisto As Integer = 0

    Private _Valor As Double = Nothing

    Private ServicoReqFundos As New RequisicaoFundosService

    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Grupo and NomeDescritivo also serve as the lookup key for the user's access profile in
    ''' DefineAcesso.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Requisição de Fundos"
        End Get
    End Property

    Public Sub PopulateForm(ByVal PKRegisto As Integer, ByVal Valor As Double, ByVal Legenda As String)
        Me.Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _PKRegisto = PKRegisto
        _Valor = Valor

        Me.lbllegenda.Text = Legenda

        txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor.Text = _Valor

        DefineAcesso()

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Dim Valor As Double = Nothing
        ' Text that is not numeric leaves Valor as Nothing, which is 0 for a Double, so an empty
        ' box saves 0.
        If IsNumeric(txtValor.Text) Then
            Valor = txtValor.Text
        End If
        ServicoReqFundos.UpdateRequisicaoFundosResumoValor(_PKRegisto, Valor, UserHelper.LogUtilizadorIP)
        Me.Close()
        Me.Dispose()
        ' Listeners are notified only after the form has been closed and disposed.
        RaiseEvent GravouDados()
    End Sub

    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            ' Only users who are not program users are restricted: the save button stays visible
            ' only if their matching profile grants edit or create.
            Dim CA = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            BtGravar.Visible = CA.PEditar OrElse CA.PCriar
        End If
    End Sub

    Private Sub JRequisicaoFundosRubrica_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

End Class

' Declares the Gizmox WebGUI fields and disposal for ctrAtualizacaoDados, a user control built on
' UserControlWithAnoLectivo. It creates its service objects and empty lookup lists as field
' initializers, so they exist before the constructor calls InitializeComponent. Its widgets
' include a grid of checkable named fields, accept and refuse buttons, a refusal-reason text box
' and dated description fields, and it exposes a GravouDados event.
Imports Gizmox.WebGUI.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrAtualizacaoDados
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' ServicoUtil is the only Public service field; each service is a new instance per control.
    ''' </summary>
    Public ServicoUtil As New InovarServices.GLOBAL_.UtilService
    Private ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Private ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Private sAtualDados As New InovarServices.Pessoal.AtualizacaoDadosService
    Private sImagens As New InovarServices.Pessoal.ImagensService
    Private Inicio As Boolean = True

    Private _Docente As Boolean = False
    Private _IdFuncionario As Integer = 0
    Private _FKPedidoAtualizacao As Integer = 0
    ''' <summary>
    ''' _dtoAnexos begins as an empty list, while _dtoAnexoRegCrim below begins as Nothing, so any
    ''' reader of the latter must test for Nothing first.
    ''' </summary>
    Private _dtoAnexos As New List(Of InovarServices.DALDTOsPESSOAL.DTOAnexoFalta)
    Private _dtoAnexoRegCrim As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta = Nothing

    Private _LogUser As String = ""

    Private _LdtoDetails As New List(Of InovarServices.Pessoal.AtualizacaoDadosService.DtoAtualizaDadosDetail)

    Private _LdtoAnexosFormacaoParaAceitar As List(Of InovarServices.DALDTOsPESSOAL.DTOAnexoFalta) = New List(Of InovarServices.DALDTOsPESSOAL.DTOAnexoFalta)


    ''' <summary>
    ''' These lookup lists all start empty rather than Nothing, so iterating them before they are
    ''' loaded simply yields no items.
    ''' </summary>
    Private _ListaEstadosCivis As New List(Of InovarServices.DALDTOs.DTOEstadosCivis)
    Private _ListaTipoIdentificacao As New List(Of InovarServices.DALDTOs.DTOTipoIdentificacao)
    Private _ListaDistritos As New List(Of InovarServices.DALDTOs.DTODistrito)
    Private _ListaConcelhos As New List(Of InovarServices.DALDTOs.DTOConcelho)
    Private _ListaFreguesias As New List(Of InovarServices.DALDTOs.DTOFreguesia)

    ''' <summary>
    ''' _JanelaSoDeLeitura defaults to True.
    ''' </summary>
    Private _JanelaSoDeLeitura As Boolean = True

    Public Event GravouDados As GravouDadosEventHandler

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is only disposed on the explicit Dispose path (disposing True), and
        ' MyBase.Dispose runs in both cases so the base control always cleans up.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents GBAceitacao As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DGCamposAtualizar As Gizmox.WebGUI.Forms.DataGridView
    ''' <summary>
    ''' dgtChkAtualizar is a checkbox column paired with dgtNomeCampo, giving one tickable row per
    ''' named field.
    ''' </summary>
    Friend WithEvents dgtChkAtualizar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtNomeCampo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btAceitarPedido As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btRecusarPedido As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtMotivoRecusa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFiliacao1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFiliacao2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblAnexo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents mskDataEmissaoRegCrim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents mskDataValidadeRegCrim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDescricaoRegCrim As Gizmox.WebGUI.Forms.TextBox

End Class

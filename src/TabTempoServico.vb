' A designer-generated partial class for a user control derived from UserControlWithAnoLectivo
' that also implements IConfigureAccess. It declares the control's child widgets and the private
' state shared by its other parts, such as keys, flags, service objects and data objects. The
' constructor builds the widgets, and Dispose releases the component container before the base
' control disposes.
Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarServices
Imports Nancy.Json
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabTempoServico
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Holds the designer-managed components; Dispose releases it only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtTS_ListaProgressao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTS_DiasRemanescentes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmbTS_Modulo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDataB18002577F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbDataB18002577F As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label24 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    ''' <summary>
    ''' The txtTSProg1T to txtTSProg4T fields form four numbered groups, each with a masked date
    ''' box, a day-count text box and an index text box.
    ''' </summary>
    Friend WithEvents txtTSProg1TData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTSProg1TDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg1TIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg4TIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg4TDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg4TData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTSProg3TIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg3TDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg3TData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtTSProg2TIndice As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg2TDias As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTSProg2TData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btPortalIGEFE As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' Flags start False, keys start at zero and the data objects start as Nothing until they are
    ''' assigned; _Inicio alone starts True.
    ''' </summary>
    Private _Docente As Boolean = False
    Private PK_Pessoal As Integer = 0
    Private _FKVinculo As Integer = 0
    Private _FKCategoriaProfRB As Integer = 0
    ''' <summary>
    ''' Each instance creates its own PessoalService and its own empty list of rows.
    ''' </summary>
    Private ServicoPessoal As New PessoalService
    Dim LinhasTempoServico As New List(Of DALDTOs.DTOPessoalTempoServico)
    Private _TempoServicoRecuperacao As DTOPessoalTempoServRecuperacao = Nothing
    Private _Inicio As Boolean = True
    Private _dtoIGEFE As InovarServices.Pessoal.DTOIGEFEValidacaoPessoa = Nothing
    Private _DtoValidadaoDocentesIGEFE As InovarServices.Pessoal.DTOIGEFEValidacaoPessoal = Nothing
    Private confp As InovarServices.DALDTOs.configuracaodeAcesso

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields refer to real controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, and only when the container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base control disposes last, after this control's components are released.
        MyBase.Dispose(disposing)
    End Sub
End Class

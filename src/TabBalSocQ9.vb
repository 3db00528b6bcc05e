' Declares the designer-generated half of a web user control: masked text boxes in paired M and F
' suffixes, labels, six grid text columns and an Excel button, all wired with WithEvents. It also
' creates a balance-sheet service and an empty DTO list per instance, builds the layout in the
' constructor, and releases the component container on dispose.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabBalSocQ9
    Inherits InovarMais.Core.Web.UserControlBase

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtReformaM As MaskedTextBox
    Friend WithEvents txtCaducidadeF As MaskedTextBox
    Friend WithEvents txtCaducidadeM As MaskedTextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents dgtM_23 As DataGridViewTextBoxColumn
    Friend WithEvents dgtF_24 As DataGridViewTextBoxColumn
    Friend WithEvents dgtM_25 As DataGridViewTextBoxColumn
    Friend WithEvents dgtF_26 As DataGridViewTextBoxColumn
    Friend WithEvents dgtM_27 As DataGridViewTextBoxColumn
    Friend WithEvents dgtF_28 As DataGridViewTextBoxColumn
    Friend WithEvents txtMorteM As MaskedTextBox
    Friend WithEvents txtMorteF As MaskedTextBox
    Friend WithEvents txtDespedimentoM As MaskedTextBox
    Friend WithEvents txtDespedimentoF As MaskedTextBox
    Friend WithEvents btExcel As Button

    ''' <summary>
    ''' These initializers run before the constructor body, so both objects already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim sBalSoc As New InovarServices.Pessoal.BalancoSocialService
    Dim _Ldto As New List(Of DTOBalSocialQuadro9)

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base cleanup still runs when the container is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class

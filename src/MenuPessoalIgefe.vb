' Designer-generated half of a user control built on UserControlWithAnoLectivo: it declares the
' grid columns and validation button, creates the control's service objects and selection state,
' and frees the designer's component container on disposal.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuPessoalIgefe
    Inherits UserControlWithAnoLectivo

    'Required by the Forms Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btValidacao As Gizmox.WebGUI.Forms.Button

    ''' <summary>
    ''' Field initializers run before the constructor body, so these services exist before
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Dim ServicoPessoal As New PessoalService
    Dim sP2 As New InovarServices.Pessoal.PessoalServiceNew

    Dim sTab As New TabelasGeraisService

    Dim _ListaEscaloes As New List(Of Tuple(Of String, String, String))
    Dim _PkPessoalSelecionado As Integer = 0
    Dim _NifPesquisaIGEFE As String = ""

    Dim Inicio As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The container is touched only on explicit disposal, not from a finalizer, and only if
        ' one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed on every path.
        MyBase.Dispose(disposing)
    End Sub

End Class

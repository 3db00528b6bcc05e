' Declares the designer-side part of a partial user control that inherits
' UserControlWithAnoLectivo and implements IConfigureAccess. It holds the designer controls and
' the disposal of their component container. It also shadows a ColocaBotaoGravarVermelho event and
' keeps per-instance state: a staff key, docente flags, service objects and cached DTOs.
Imports System.Data.SqlClient
Imports SubSonic
Imports InovarDal.Comum
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports i9.Services
Imports Inovar.InovarMais.Utilizadores.Tools
Imports Inovar.InovarMais.Utilizadores
Imports i9.Blazor.Gizmox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabCurriculo
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on explicit disposal (disposing True) and only
        ' if it was created, so the finalizer path never touches managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both paths, so the inherited control always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button5 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button9 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents dgtAvalicaoQuantitativa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtDataEmissao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents TxtDataValidade As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btVerAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarAnexo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents lblAnexo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtAccFormEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Shadows hides any base member with this name, so handlers attached through a base-typed
    ''' reference are not bound to this event.
    ''' </summary>
    Public Shadows Event ColocaBotaoGravarVermelho As ColocaBotaoGravarVermelhoEventHandler

    Dim FKPessoal As Integer
    Dim PessoalDocente As Boolean
    ''' <summary>
    ''' These service objects are created once for each control instance and live as long as it
    ''' does.
    ''' </summary>
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Dim SP2 As New InovarServices.Pessoal.PessoalServiceNew
    Dim sImagens As New InovarServices.Pessoal.ImagensService
    Dim sTab As New InovarServices.Pessoal.TabelasGeraisService
    ''' <summary>
    ''' These three cached objects stay Nothing until assigned, so any code that reads them must
    ''' allow for Nothing.
    ''' </summary>
    Dim _confp As InovarServices.DALDTOs.configuracaodeAcesso = Nothing
    Dim _dtoAtiv As InovarServices.DALDTOs.DTODadosFuncActivProfissional = Nothing
    Dim _dtoIGEFE As InovarServices.Pessoal.DTOIGEFEValidacaoPessoa = Nothing
    ' A variavel ir_ser_incrementada/descrementada no grid na coluna posição se entrar por migração vai decrementar e sempre que faça delete vai incrementar
    ' desta forma temos sempre a posição do escalão actual atribido.
    Dim _EscalaoAtualIGEFE As Integer = 0
    Dim _Docente As Boolean = False
    Dim _FKCategoriaProfissional As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Holds the designer-side fields of a web form that shows holiday and Christmas subsidy values in
' comma-aware text boxes, labels and flow panels. It also holds per-form service objects and two
' boolean flags. The constructor builds the controls through InitializeComponent. Dispose frees
' the component container before handing cleanup to the base form.
Imports InovarDal
Imports InovarMais.Core
Imports System.Data.SqlClient
Imports InovarDal.PessoalTableAdapters
Imports InovarMais.Core.Web
Imports Pessoal.Rubricas
Imports InovarServices.DALDTOs


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JSubsidioFerias_Natal_Apos2018
    Inherits InovarMais.Core.Web.FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents txtAlteracoesFacultativas_N_R As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel15 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosFerias As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel16 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosNatal As TextBoxComVirgula
    Friend WithEvents txtVencBaseFerias As TextBoxComVirgula
    Friend WithEvents txtDiasTrabalho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSubBaseFerias As TextBoxComVirgula
    Friend WithEvents flpNatalDepois2013 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtVencBaseNatal2013 As TextBoxComVirgula
    Friend WithEvents txtTaxaReducaoNatal As TextBoxComVirgula
    Friend WithEvents txtTotal_N2013 As TextBoxComVirgula
    Friend WithEvents lblFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFeriasPagasJunho As TextBoxComVirgula
    Friend WithEvents lblDiasFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIgualFerias2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIgualFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtSubBaseNatal As TextBoxComVirgula
    Friend WithEvents txtNumDias_N As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbAltFacultFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAltFacultNatal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAltFacultFeriasAA As Gizmox.WebGUI.Forms.Label

    ''' <summary>
    ''' Each form instance creates its own three service objects before the constructor body runs.
    ''' </summary>
    Dim sUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Dim sRubr As New InovarServices.Pessoal.RubricasVencimentosService
    Dim sPessoal As New InovarServices.Pessoal.PessoalService

    ''' <summary>
    ''' Both flags start False for every new form instance.
    ''' </summary>
    Private _AguardaApos As Boolean = False

    Private _NaoTemDescontosParaTaxa As Boolean = False


    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing, so it is checked first; when disposing is False, managed
        ' components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever disposing is, so the form's own resources are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class

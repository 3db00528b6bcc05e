' Declares a form, derived from FormBase, whose designer-held fields reference text boxes, labels
' and flow panels, plus three service objects and two flags kept per form instance. The
' constructor builds the controls, and Dispose releases the components container before handing
' off to the base class.
Imports InovarServices
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JSubsidioFerias_Natal_Apos2022
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Container released by Dispose; it may stay Nothing, which Dispose checks before using it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events;
    ''' TextBoxComVirgula fields sit alongside plain Gizmox TextBox fields.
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

#Region "Global Variables"

    ''' <summary>
    ''' Field initializers run during construction, so each form instance gets its own service
    ''' objects before InitializeComponent runs in New.
    ''' </summary>
    Private sUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private sRubr As New InovarServices.Pessoal.RubricasVencimentosService
    Private sPessoal As New InovarServices.Pessoal.PessoalService

    ''' <summary>
    ''' Both flags start False for every new form.
    ''' </summary>
    Private _AguardaApos As Boolean = False
    Private _NaoTemDescontosParaTaxa As Boolean = False

#End Region

#Region "Events"

#End Region

#Region "Properties"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose (disposing True), not from a
        ' finalizer; the base Dispose runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

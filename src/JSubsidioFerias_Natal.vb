' Declares the controls, services and state of a form built on FormBase whose fields hold holiday
' ("Ferias") and Christmas ("Natal") subsidy values, including a separate group of Christmas
' fields for after 2013. Construction runs the field initializers first, which create the three
' service objects and clear the two flags, and then builds the controls through
' InitializeComponent. Dispose releases the component container before handing off to the base
' form.
Imports InovarDal
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

Imports Telerik.Reporting.Drawing

Imports InovarMais.Core.Enumerados.Pessoal.RubricasVencimentos

Imports InovarMais.Core.Pessoal.PEUserControl
Imports InovarMais.Core.Pessoal
Imports InovarMais.Core.Pessoal.Reports


Imports Gizmox.WebGUI.Forms
Imports i9.Services.Pessoal
Imports i9.Services.EventArgs.Pessoal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JSubsidioFerias_Natal
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose that has a container; on the
        ' finalizer path, where disposing is False, managed components are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, and only after this class's own components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets these controls raise events to handlers bound with Handles clauses in this
    ''' class.
    ''' </summary>
    Friend WithEvents txtAlteracoesObrigatorias_N_R As TextBoxComVirgula
    Friend WithEvents txtAlteracoesFacultativas_N_R As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel15 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosFerias As TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel16 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosNatal As TextBoxComVirgula
    Friend WithEvents txtVencBaseFerias As TextBoxComVirgula
    Friend WithEvents txtVencBaseNatal As TextBoxComVirgula
    Friend WithEvents txtDiasTrabalho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSubBaseNatal As TextBoxComVirgula
    Friend WithEvents flpNatalDepois2013 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtVencBaseNatal2013 As TextBoxComVirgula
    Friend WithEvents txtTaxaReducaoNatal As TextBoxComVirgula
    Friend WithEvents txtTotal_N2013 As TextBoxComVirgula
    Friend WithEvents txtSubBaseNatal2 As TextBoxComVirgula
    Friend WithEvents lblFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFeriasPagasJunho As TextBoxComVirgula
    Friend WithEvents txtTotal_F2 As TextBoxComVirgula
    Friend WithEvents lbVencBaseFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumDias_F2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label44 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtSubBaseFerias2 As TextBoxComVirgula

#Region "Serviços"
    ''' <summary>
    ''' Each form instance creates its own service objects, because VB runs field initializers when
    ''' the form is constructed.
    ''' </summary>
    Private sUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private sRubr As New InovarServices.Pessoal.RubricasVencimentosService
    Private sPessoal As New InovarServices.Pessoal.PessoalService
#End Region

#Region "Atributos"
    Private _AguardaApos As Boolean = False
    Private _NaoTemDescontosParaTaxa As Boolean = False

#End Region

#Region "Propriedades"
#End Region

    ''' <summary>
    ''' The services and flags are already set up when InitializeComponent runs, since VB runs field
    ''' initializers before the rest of the constructor body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

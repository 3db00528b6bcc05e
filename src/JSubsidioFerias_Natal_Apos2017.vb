' A partial form class, derived from FormBase, that declares the form's service objects, two state
' flags, four public events and its control fields. Each service and flag is created fresh for
' every form instance. The constructor runs InitializeComponent after these field initializers,
' and Dispose releases the components container before handing off to the base class.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JSubsidioFerias_Natal_Apos2017
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' These are field initializers, so each form instance builds its own three service objects
    ''' before the constructor body calls InitializeComponent.
    ''' </summary>
    Dim sUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Dim sRubr As New InovarServices.Pessoal.RubricasVencimentosService
    Dim sPessoal As New InovarServices.Pessoal.PessoalService
    ''' <summary>
    ''' Both flags start False on every new instance.
    ''' </summary>
    Dim _AguardaApos As Boolean = False
    Dim _NaoTemDescontosParaTaxa As Boolean = False

    ''' <summary>
    ''' A subscriber's handler must match the named delegate type of the event it attaches to.
    ''' </summary>
    Public Event AlterouDadosFerias As AlterouDadosFeriasEventHandler
    Public Event AlterouDadosNatal As AlterouDadosNatalEventHandler
    Public Event AlteracoesObrigatoriasFacultativas As AlteracoesObrigatoriasFacultativasEventHandler
    Public Event AlteracoesObrigatoriasFacultativasR As AlteracoesObrigatoriasFacultativasREventHandler

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components may be Nothing, so this guard avoids a NullReferenceException. It releases
        ' the container only on the explicit Dispose path, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases, whether or not the container was released.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses can bind to these controls, and Friend lets other code in
    ''' the same assembly reach them.
    ''' </summary>
    Friend WithEvents GroupBox9 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtAlteracoesObrigatorias_F_R As Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesFacultativas_F_R As Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesObrigatorias_N_R As Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesFacultativas_N_R As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel15 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel16 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosNatal As Pessoal.TextBoxComVirgula
    Friend WithEvents txtVencBaseFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtVencBaseNatal As Pessoal.TextBoxComVirgula
    ''' <summary>
    ''' This is a plain Gizmox TextBox, while most of the other input fields use
    ''' Pessoal.TextBoxComVirgula.
    ''' </summary>
    Friend WithEvents txtDiasTrabalho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSubBaseFerias As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubBaseNatal As Pessoal.TextBoxComVirgula
    Friend WithEvents flpNatalDepois2013 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtVencBaseNatal2013 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTaxaReducaoNatal As Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotal_N2013 As Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubBaseNatal2 As Pessoal.TextBoxComVirgula
    Friend WithEvents lblFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFeriasPagasJunho As Pessoal.TextBoxComVirgula
    Friend WithEvents lblFormulaDuoDNatal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIgual As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblDiasFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIgualFerias2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIgualFerias As Gizmox.WebGUI.Forms.Label

End Class

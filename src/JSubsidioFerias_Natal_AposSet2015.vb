' Designer-generated half of a partial web form that inherits FormBase and declares its controls,
' which are mostly comma-aware text boxes paired for the holiday (Ferias) and Christmas (Natal)
' subsidies. It also holds three service objects, two flags and four events. The constructor calls
' InitializeComponent, and Dispose releases the components container before handing off to the
' base class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JSubsidioFerias_Natal_AposSet2015
    Inherits InovarMais.Core.Web.FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox9 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtAlteracoesObrigatorias_F_R As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesFacultativas_F_R As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesObrigatorias_N_R As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtAlteracoesFacultativas_N_R As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel15 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosFerias As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents FlowLayoutPanel16 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtOutrosRendimentosNatal As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtVencBaseFerias As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtVencBaseNatal As Global.Pessoal.TextBoxComVirgula
    ''' <summary>
    ''' Unlike the TextBoxComVirgula fields around it, the days-of-work box is a plain TextBox.
    ''' </summary>
    Friend WithEvents txtDiasTrabalho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSubBaseFerias As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubBaseNatal As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents flpNatalDepois2013 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtVencBaseNatal2013 As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtTaxaReducaoNatal As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtTotal_N2013 As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents txtSubBaseNatal2 As Global.Pessoal.TextBoxComVirgula
    Friend WithEvents lblFerias As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFeriasPagasJunho As Global.Pessoal.TextBoxComVirgula

#Region "VARIAVEIS PRIVADAS"
    ''' <summary>
    ''' Field initializers run before the constructor body, so these services already exist when
    ''' InitializeComponent runs. Each form instance gets its own copies.
    ''' </summary>
    Private sUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private sRubr As New InovarServices.Pessoal.RubricasVencimentosService
    Private sPessoal As New InovarServices.Pessoal.PessoalService
    ''' <summary>
    ''' Both flags start False, and nothing in this half of the class changes them.
    ''' </summary>
    Private _AguardaApos As Boolean = False
    Private _NaoTemDescontosParaTaxa As Boolean = False
#End Region

#Region "DECLARAÇÃO EVENTOS PÚBLICOS"
    ''' <summary>
    ''' Each event is typed by a named delegate, so any handler must match that delegate's
    ''' signature.
    ''' </summary>
    Event AlterouDadosFerias As AlterouDadosFeriasEventHandler
    Event AlterouDadosNatal As AlterouDadosNatalEventHandler
    Event AlteracoesObrigatoriasFacultativas As AlteracoesObrigatoriasFacultativasEventHandler
    Event AlteracoesObrigatoriasFacultativasR As AlteracoesObrigatoriasFacultativasREventHandler
#End Region

#Region "PROPRIEDADES PRIVADAS"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization and managed objects are left
        ' alone. components is Nothing when the designer never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in every case, whichever branch was taken above.
        MyBase.Dispose(disposing)
    End Sub

End Class

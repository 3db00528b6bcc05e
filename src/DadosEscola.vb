' Designer-side partial of a user control that derives from UserControlWithAnoLectivo and
' implements IConfigureAccess. The constructor builds the designer controls, Dispose releases the
' component container, and the fields hold service instances and state flags shared with the
' class's other partial parts.
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarDal.DALPESSOAL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DadosEscola
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and only when the designer created
        ' a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class always disposes, whichever branch was taken above.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables"
    Public Event AlterouDRE As AlterouDREEventHandler
    Dim sUtil As New UtilService
    Dim sEscola As New DadosEscolaService
    Dim ServicoComboBox As New ComboBoxService

    Dim idDRE, tipoEnsino As Integer
    Dim idEscolaMISI As Integer
    Dim inicio As Boolean = True
    Dim EscolaPrivada As Boolean = False
    Dim escolaDados As InovarDal.DALPESSOAL.Escola
    Dim dirtyWarning As New WarningOnDirty()
#End Region
End Class

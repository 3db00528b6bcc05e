' Partial user control, based on UserControlWithAnoLectivo, that holds text boxes for several
' categories of hours plus an observations field, and a DTO reference. The constructor builds the
' controls, and Dispose releases the designer component container before the base cleanup.
Imports InovarServices
Imports InovarServices.FuncActivProfissional
Imports InovarServices.DALDTOs
Imports InovarMais.Core
Imports InovarMais.Core.Ext
Imports i9.SingleSession

''' <summary>
''' Consultar carga horária
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DadosHorario
    Inherits UserControlWithAnoLectivo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtHorasProfissional As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasEFA As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasCEF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasCoadjuvacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasAEC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoes As Gizmox.WebGUI.Forms.TextBox

#Region "Variables"
    ''' <summary>
    ''' Starts as Nothing, so any code reading it must handle the unset case.
    ''' </summary>
    Private _dto As DTODadosFuncActivProfissional = Nothing
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal and only if a container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the inherited cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

End Class

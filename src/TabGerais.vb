' Designer half of this UserControlWithAnoLectivo, which implements IConfigureAccess and holds two
' Pessoal service instances, a WarningOnDirty helper and the Dados record for the rest of the
' class.
Imports System.Windows.Forms
Imports InovarServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabGerais
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private ServicoSubFamiliar As New InovarServices.Pessoal.SubsidioFamiliarService
    Private ServicoTabelas As New InovarServices.Pessoal.TabelasGeraisService

    Private dirtyWarning As New WarningOnDirty

    Private Dados As InovarServices.DALDTOs.DTOTabelaDadosGeraisVenc

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, and only when a container was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs whatever the disposing flag.
        MyBase.Dispose(disposing)
    End Sub

End Class

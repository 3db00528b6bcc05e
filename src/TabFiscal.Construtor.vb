' Creates the control's designer components in the constructor, keeps a process number, a name and
' a start flag, and gives each instance its own two Pessoal service objects; disposal releases the
' designer components before the base cleanup.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms.Application.UserControls
Imports i9.Gizmox.WebGUI.Forms.Application.UserControls
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Pessoal.ClassesPessoal
Imports i9.Gizmox.WebGUI.Common.Interfaces
Imports i9.Web.Api.Core.Interfaces
Imports InovarDal.DTOs

Partial Public Class TabFiscal
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    'Required by the Web Form Designer

    Private _Processo As Integer = 0
    Private _Nome As String = ""
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Field initializers run before the constructor body, so both services exist before
    ''' InitializeComponent.
    ''' </summary>
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Dim ServicoSubFamiliar As New InovarServices.Pessoal.SubsidioFamiliarService

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Designer components are released only on explicit disposal, and only if any were
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs in every case.
        MyBase.Dispose(disposing)
    End Sub

End Class

' Supplies the access-configuration interface with fixed values, describing this menu control as
' ADSE and placing it in the Vencimentos group.
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Ext

Imports InovarServices

Partial Public Class MenuADSE
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' WithEvents lets methods of this partial class handle this text box's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents txtCodigoServico As Gizmox.WebGUI.Forms.TextBox

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "ADSE"
        End Get
    End Property

    ''' <summary>
    ''' Constant group name, so every instance reports the same grouping.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

End Class

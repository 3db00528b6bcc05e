' Base user control that holds a school year and a civil year for derived controls. Each property
' stores its value and then raises its own change event with the new value.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Server

#Region "Base de Controle"
Public Class UserControlWithAnoLectivo : Inherits InovarMais.Core.Web.UserControlBase

    Public Delegate Sub AnoLectivoChangedEventHandler(ByVal AnoLectivo As Integer)
    Public Event AnoLectivoChanged As AnoLectivoChangedEventHandler

    Private _AnoLectivo As Integer
    ''' <summary>
    ''' Browsable(False) keeps the property out of the designer's property grid.
    ''' </summary>
    <Browsable(False)>
    Public Property Anolectivo As Integer
        Get
            Return _AnoLectivo
        End Get
        Set(value As Integer)
            _AnoLectivo = value
            ' The event fires on every assignment, even when the value is unchanged. With no
            ' subscribers the raise does nothing.
            RaiseEvent AnoLectivoChanged(value)
        End Set
    End Property

    Public Delegate Sub AnoCivilChangedEventHandler(ByVal Anocivil As Integer)
    Public Event AnoCivilChanged As AnoCivilChangedEventHandler

    Private _AnoCivil As Integer
    <Browsable(False)>
    Public Property AnoCivil As Integer
        Get
            Return _AnoCivil
        End Get
        Set(value As Integer)
            _AnoCivil = value
            ' Handlers run after the field is stored, so they read the new value through the
            ' property.
            RaiseEvent AnoCivilChanged(value)
        End Set
    End Property

End Class
#End Region

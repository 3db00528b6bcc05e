''' <summary>
''' Keeps an Anolectivo integer on a FormBase-derived form and raises AnoLectivoChanged on every
''' set.
''' </summary>
Public Class FormWithAnoLectivo
    Inherits InovarMais.Core.Web.FormBase

    ' change anolectivo
    Public Event AnoLectivoChanged(ByVal AnoLectivo As Integer)

    Dim _AnoLectivo As Integer
    <ComponentModel.Browsable(False)>
    Public Property Anolectivo As Integer
        Get
            Return _AnoLectivo
        End Get
        Set(value As Integer)
            _AnoLectivo = value
            ' Raised after the field is stored, so handlers reading Anolectivo see the new value;
            ' it fires even when the value is unchanged.
            RaiseEvent AnoLectivoChanged(value)
        End Set
    End Property

End Class

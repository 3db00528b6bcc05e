''' <summary>The absences of the month that take the meal allowance away, ticked when they are discounted: the work-accident absence list under its own title.</summary>
Public Class JFaltasSubRefeicao
    Inherits JFaltasAcidTrabalho

    Public Shadows Sub PopulateForm()
        MyBase.PopulateForm()
        Text = "Faltas - Subsídio de Refeição"
    End Sub
End Class

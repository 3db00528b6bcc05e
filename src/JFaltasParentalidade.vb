''' <summary>The parental-leave absences of a subsidy rate, ticked when they are paid at it: the work-accident absence list under the rate's title.</summary>
Public Class JFaltasParentalidade
    Inherits JFaltasAcidTrabalho

    Public Property TaxaSubsidio As String
    Public Property TipoTaxa As Integer

    Public Shadows Sub PopulateForm()
        MyBase.PopulateForm()
        Text = "Faltas - Parentalidade (" & TaxaSubsidio & ")"
    End Sub
End Class

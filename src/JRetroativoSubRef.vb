''' <summary>Review of the meal-subsidy arrears: the salary recalculation review with its title and correction.</summary>
Public Class JRetroativoSubRef
    Inherits JRecalculaVencimentosFixo
End Class

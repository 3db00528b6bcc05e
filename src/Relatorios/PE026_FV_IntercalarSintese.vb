Imports CrystalDecisions.CrystalReports.Engine

Public Class PE026_FV_IntercalarSintese
    Inherits ReportDocument

    Public Sub New()
        ' Passes an empty name list and no sections or sub-reports.
        MyBase.New(Nothing, 1, "")
    End Sub
End Class

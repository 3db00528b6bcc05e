Imports CrystalDecisions.CrystalReports.Engine

Public Class PE074_ModRF3_F1
    Inherits ReportDocument

    Public Sub New()
        ' Passes 0 and no names, while its dated variants pass 2.
        MyBase.New(Nothing, 0, "")
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE005_Ficha_Biografica
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(Nothing, 0, "")
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE025_FV_IntercalarAbonos
    Inherits ReportDocument

    Public Sub New()
        ' Passes the ranged name EntidadeDesconto1..10 as written, with no sections.
        MyBase.New(Nothing, 1, "EntidadeDesconto1..10")
    End Sub
End Class

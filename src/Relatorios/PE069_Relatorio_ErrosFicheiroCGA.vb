Imports CrystalDecisions.CrystalReports.Engine

Public Class PE069_Relatorio_ErrosFicheiroCGA
    Inherits ReportDocument

    Public Sub New()
        ' Passes only Nothing, 1 and an empty name list.
        MyBase.New(Nothing, 1, "")
    End Sub
End Class

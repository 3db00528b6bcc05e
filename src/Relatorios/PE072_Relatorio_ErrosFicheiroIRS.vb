Imports CrystalDecisions.CrystalReports.Engine

Public Class PE072_Relatorio_ErrosFicheiroIRS
    Inherits ReportDocument

    Public Sub New()
        ' Passes 0 and an empty list; the other Erros reports pass 1.
        MyBase.New(Nothing, 0, "")
    End Sub
End Class

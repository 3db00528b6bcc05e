Imports CrystalDecisions.CrystalReports.Engine

Public Class PE071_Relatorio_ErrosFicheiroADSE
    Inherits ReportDocument

    Public Sub New()
        ' Passes AnoCivil and Mes with Rodape(); PE073 passes exactly the same.
        MyBase.New(Nothing, 1, "AnoCivil, Mes", Rodape())
    End Sub
End Class

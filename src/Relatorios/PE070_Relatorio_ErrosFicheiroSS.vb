Imports CrystalDecisions.CrystalReports.Engine

Public Class PE070_Relatorio_ErrosFicheiroSS
    Inherits ReportDocument

    Public Sub New()
        ' Same three names and Rodape() as PE069_Relatorio_Erros.
        MyBase.New(Nothing, 1, "AnoCivil, Mes, Titulo", Rodape())
    End Sub
End Class

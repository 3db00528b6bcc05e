Imports CrystalDecisions.CrystalReports.Engine

Public Class PE037_Relacao_Descontos_CGA
    Inherits ReportDocument

    Public Sub New()
        ' Only Ano and Mes are passed, alongside both section calls.
        MyBase.New(Nothing, 1, "Ano, Mes", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE091_Relacao_Ficheiro_CGA
    Inherits ReportDocument

    Public Sub New()
        ' Passes Ano, Mes, Total and TotalEP, followed by both section calls.
        MyBase.New(Nothing, 1, "Ano, Mes, Total, TotalEP", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

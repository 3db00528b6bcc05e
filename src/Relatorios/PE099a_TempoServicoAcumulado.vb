Imports CrystalDecisions.CrystalReports.Engine

Public Class PE099a_TempoServicoAcumulado
    Inherits ReportDocument

    Public Sub New()
        ' Same seven names and sections as PE099_TempoServicoAcumulado; only the class name
        ' differs.
        MyBase.New(Nothing, 1, "Falta1, Falta2, Falta3, Falta4, LegendaFaltas, Nome, NumFunc", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE048_Mapa_Faltas_Nao_Justificadas
    Inherits ReportDocument

    Public Sub New()
        ' DataDeXaY is its only name, as in the first entry of PE021_a.
        MyBase.New(Nothing, 1, "DataDeXaY", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE014_Relacao_Faltas_Diarias
    Inherits ReportDocument

    Public Sub New()
        ' Here the name list is empty, the only top-level report with no names.
        MyBase.New(Nothing, 1, "", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

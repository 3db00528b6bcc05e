Imports CrystalDecisions.CrystalReports.Engine

Public Class PE068_Relatorio_Erros_Texto
    Inherits ReportDocument

    Public Sub New()
        ' Passes a Sub0.rpt sub-report with an empty list in the place where others pass
        ' Seccoes.Cabecalho().
        MyBase.New(Nothing, 1, "OrigemRelatorio, Titulo", New ReportDocument("Sub0.rpt", 1, ""), Rodape())
    End Sub
End Class

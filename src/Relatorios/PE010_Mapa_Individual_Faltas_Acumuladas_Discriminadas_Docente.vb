Imports CrystalDecisions.CrystalReports.Engine

Public Class PE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente
    Inherits ReportDocument

    Public Sub New()
        ' Called with exactly the same arguments as PE021, nested Sub2.rpt document included, so
        ' only the class name differs.
        MyBase.New(Nothing, 1, "DataDeXaY, Nome, NumProcesso, NumeroMunicipio, PorDescontarVencimento",
            Seccoes.Cabecalho(),
            Rodape(),
            New ReportDocument("Sub2.rpt", 1, ""))
    End Sub
End Class

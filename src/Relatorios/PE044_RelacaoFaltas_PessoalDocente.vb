Imports CrystalDecisions.CrystalReports.Engine

Public Class PE044_RelacaoFaltas_PessoalDocente
    Inherits ReportDocument

    Public Sub New()
        ' The ranged entries Ferias1..5 and Faltas1..16 sit in the name list, and a Sub2.rpt
        ' sub-report with no names follows the sections.
        MyBase.New(Nothing, 1, "Ano, Legenda, Mes, MostraSubReportLegenda, Ferias1..5, Faltas1..16",
            Seccoes.Cabecalho(),
            Rodape(),
            New ReportDocument("Sub2.rpt", 1, ""))
    End Sub
End Class

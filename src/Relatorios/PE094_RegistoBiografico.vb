Imports CrystalDecisions.CrystalReports.Engine

Public Class PE094_RegistoBiografico
    Inherits ReportDocument

    Public Sub New()
        ' Passes an empty main list, Seccoes.Cabecalho() as its only section call, and eight named
        ' sub-reports. Only RegBioLicencas.rpt and RegBioTempoServico.rpt carry names of their
        ' own: Licenca1 and Licenca2, and seven names such as Docente and Tot1.
        MyBase.New(Nothing, 1, "",
            Seccoes.Cabecalho(),
            New ReportDocument("Legenda.rpt", 1, ""),
            New ReportDocument("RegBioActividades.rpt", 1, ""),
            New ReportDocument("RegBioEscaloes.rpt", 1, ""),
            New ReportDocument("RegBioFaltas.rpt", 1, ""),
            New ReportDocument("RegBioFaltas1.rpt", 1, ""),
            New ReportDocument("RegBioLicencas.rpt", 1, "Licenca1, Licenca2"),
            New ReportDocument("RegBioObserv1.rpt", 1, ""),
            New ReportDocument("RegBioTempoServico.rpt", 1, "Docente, TituloConcursoAntes, Tot1, Tot2, Tot5, Tot6, Tot7"))
    End Sub
End Class

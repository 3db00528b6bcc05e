Imports CrystalDecisions.CrystalReports.Engine

Public Class PE092_RelacaoReducoesHorarios
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(Nothing, 1, "AnoLectivo", Cabecalho(), Rodape())
    End Sub
End Class

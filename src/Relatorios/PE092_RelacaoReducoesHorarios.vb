Imports CrystalDecisions.CrystalReports.Engine

Public Class PE092_RelacaoReducoesHorarios
    Inherits ReportDocument

    Public Sub New()
        ' Passes AnoLectivo alone, as in PE095_RelacaoReducaoHorario_Art79, plus both sections.
        MyBase.New(Nothing, 1, "AnoLectivo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE095_RelacaoReducaoHorario_Art79
    Inherits ReportDocument

    Public Sub New()
        ' Passes AnoLectivo and both sections, the same arguments as
        ' PE092_RelacaoReducoesHorarios.
        MyBase.New(Nothing, 1, "AnoLectivo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE002_Relacao_Professores_Contratados
    Inherits ReportDocument

    Public Sub New()
        ' Same arguments as PE003 and PE004, with AnoLectivo as the only listed name.
        MyBase.New(Nothing, 1, "AnoLectivo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

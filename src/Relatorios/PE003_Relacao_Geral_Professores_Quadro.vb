Imports CrystalDecisions.CrystalReports.Engine

Public Class PE003_Relacao_Geral_Professores_Quadro
    Inherits ReportDocument

    Public Sub New()
        ' Identical in every argument to PE002, so the two differ only by type.
        MyBase.New(Nothing, 1, "AnoLectivo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

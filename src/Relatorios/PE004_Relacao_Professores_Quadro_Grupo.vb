Imports CrystalDecisions.CrystalReports.Engine

Public Class PE004_Relacao_Professores_Quadro_Grupo
    Inherits ReportDocument

    Public Sub New()
        ' Also the same call as PE002, so only the class name sets it apart.
        MyBase.New(Nothing, 1, "AnoLectivo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

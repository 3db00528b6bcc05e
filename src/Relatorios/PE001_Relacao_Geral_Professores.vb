Imports CrystalDecisions.CrystalReports.Engine

Public Class PE001_Relacao_Geral_Professores
    Inherits ReportDocument

    Public Sub New()
        ' The names go in as one comma-separated string, and Seccoes.Cabecalho() and Rodape() are
        ' called again on every construction.
        MyBase.New(Nothing, 1, "AnoLectivo, NomeEscola", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

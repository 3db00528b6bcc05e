Imports CrystalDecisions.CrystalReports.Engine

Public Class PE046_Relacao_PessoalNaoDocente
    Inherits ReportDocument

    Public Sub New()
        ' Passes AnoLectivo and Vinculo as its only names, with both section calls.
        MyBase.New(Nothing, 1, "AnoLectivo, Vinculo", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

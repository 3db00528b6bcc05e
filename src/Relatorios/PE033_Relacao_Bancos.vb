Imports CrystalDecisions.CrystalReports.Engine

Public Class PE033_Relacao_Bancos
    Inherits ReportDocument

    Public Sub New()
        ' Two names, Banco and Moeda, then both section calls.
        MyBase.New(Nothing, 1, "Banco, Moeda", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

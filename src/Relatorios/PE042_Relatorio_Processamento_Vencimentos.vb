Imports CrystalDecisions.CrystalReports.Engine

Public Class PE042_Relatorio_Processamento_Vencimentos
    Inherits ReportDocument

    Public Sub New()
        ' Same Ano and Mes list and sections as PE037_Relacao_Descontos_CGA.
        MyBase.New(Nothing, 1, "Ano, Mes", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

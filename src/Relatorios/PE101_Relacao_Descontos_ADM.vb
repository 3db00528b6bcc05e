Imports CrystalDecisions.CrystalReports.Engine

Public Class PE101_Relacao_Descontos_ADM
    Inherits ReportDocument

    Public Sub New()
        ' Passes Ano, Mes and TipoDesconto with both section calls.
        MyBase.New(Nothing, 1, "Ano, Mes, TipoDesconto", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

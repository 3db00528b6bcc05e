Imports CrystalDecisions.CrystalReports.Engine

Public Class PE036_Guia_Descontos
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(Nothing, 1, "Ano, Entidade, Mes", Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE036_Guia_Descontos_Separado
    Inherits ReportDocument

    Public Sub New()
        ' Arguments identical to PE036_Guia_Descontos; only the class name differs.
        MyBase.New(Nothing, 1, "Ano, Entidade, Mes", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE093_GuiaCGATransf
    Inherits ReportDocument

    Public Sub New()
        ' Same fifteen names as PE093_GuiaCGA plus the ranged entry Ref1..8, still with 0 and no
        ' sections.
        MyBase.New(Nothing, 0, "Ano, CodPostal, CodServico, Data, Guia, Mes, Morada, NIB, Nome, Total, Total1, Total2, Total3, TotalExtenso, Valor1, Ref1..8")
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE027_FV_EP
    Inherits ReportDocument

    Public Sub New()
        ' Name list and sections match PE027_FV_Rosto exactly; editing one class leaves the other
        ' unchanged.
        MyBase.New(Nothing, 1, "AnoEconomico, AsistenteTecnico, Categoria, Mes, NIF, NumFolha, QuantiaPagar, TotalDocentes, TotalNDocentes",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE047_AbonosPorRubrica
    Inherits ReportDocument

    Public Sub New()
        ' Passes AnoEconomico and ClassifEconomica, then Rodape() ahead of Seccoes.Cabecalho().
        MyBase.New(Nothing, 1, "AnoEconomico, ClassifEconomica", Rodape(), Seccoes.Cabecalho())
    End Sub
End Class

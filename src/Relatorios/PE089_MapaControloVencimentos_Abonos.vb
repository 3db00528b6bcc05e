Imports CrystalDecisions.CrystalReports.Engine

Public Class PE089_MapaControloVencimentos_Abonos
    Inherits ReportDocument

    Public Sub New()
        ' Passes FF and MesAno, then the ranged entry FV1..7, with both sections.
        MyBase.New(Nothing, 1, "FF, MesAno, FV1..7", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

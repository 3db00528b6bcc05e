Imports CrystalDecisions.CrystalReports.Engine

Public Class PE090_MapaControloVencimentos_Descontos
    Inherits ReportDocument

    Public Sub New()
        ' Mirrors PE089, but its ranged entry is NF1..7 instead of FV1..7.
        MyBase.New(Nothing, 1, "FF, MesAno, NF1..7", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

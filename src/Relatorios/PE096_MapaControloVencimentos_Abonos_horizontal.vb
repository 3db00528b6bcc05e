Imports CrystalDecisions.CrystalReports.Engine

Public Class PE096_MapaControloVencimentos_Abonos_horizontal
    Inherits ReportDocument

    Public Sub New()
        ' Same shape as PE089_MapaControloVencimentos_Abonos, but the range runs to FV1..9, not
        ' FV1..7.
        MyBase.New(Nothing, 1, "FF, MesAno, FV1..9", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE097_Faltas_Antiguidade
    Inherits ReportDocument

    Public Sub New()
        ' Empty name list, then both section calls; PE098 and PE100 pass the same.
        MyBase.New(Nothing, 1, "", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE098_Faltas_Vencimentos
    Inherits ReportDocument

    Public Sub New()
        ' Identical to PE097_Faltas_Antiguidade: no names, both sections.
        MyBase.New(Nothing, 1, "", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE035_Relacao_Descontos_ADSE
    Inherits ReportDocument

    Public Sub New()
        ' Passes Ano, Mes and TotalEP; PE091 adds Total to the same three.
        MyBase.New(Nothing, 1, "Ano, Mes, TotalEP", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE073_Relatorio_ErrosFicheiroBanco
    Inherits ReportDocument

    Public Sub New()
        ' Arguments identical to PE071_Relatorio_ErrosFicheiroADSE: AnoCivil, Mes and Rodape().
        MyBase.New(Nothing, 1, "AnoCivil, Mes", Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE069_Relatorio_Erros
    Inherits ReportDocument

    Public Sub New()
        ' Passes three names and Rodape() only, with no Seccoes call.
        MyBase.New(Nothing, 1, "AnoCivil, Mes, Titulo", Rodape())
    End Sub
End Class

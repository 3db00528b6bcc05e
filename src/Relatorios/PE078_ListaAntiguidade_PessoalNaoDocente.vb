Imports CrystalDecisions.CrystalReports.Engine

Public Class PE078_ListaAntiguidade_PessoalNaoDocente
    Inherits ReportDocument

    Public Sub New()
        ' Identical to PE077_ListaAntiguidade_PessoalDocente: Data and both sections.
        MyBase.New(Nothing, 1, "Data", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

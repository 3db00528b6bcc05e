Imports CrystalDecisions.CrystalReports.Engine

Public Class PE077_ListaAntiguidade_PessoalDocente
    Inherits ReportDocument

    Public Sub New()
        ' Data is the sole name; PE078 passes identical arguments.
        MyBase.New(Nothing, 1, "Data", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

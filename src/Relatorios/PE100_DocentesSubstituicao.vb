Imports CrystalDecisions.CrystalReports.Engine

Public Class PE100_DocentesSubstituicao
    Inherits ReportDocument

    Public Sub New()
        ' No names and both sections, as in PE097 and PE098.
        MyBase.New(Nothing, 1, "", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

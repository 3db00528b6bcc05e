Imports CrystalDecisions.CrystalReports.Engine

Public Class PE075_RelacaoDadosEnviados_SS
    Inherits ReportDocument

    Public Sub New()
        ' Passes six names and both sections; PE076 passes the same set without Ano.
        MyBase.New(Nothing, 1, "Ano, CodigoSS, MesReferencia, NIF, NomeEntidade, NumeroSS", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

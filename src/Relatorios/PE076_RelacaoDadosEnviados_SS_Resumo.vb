Imports CrystalDecisions.CrystalReports.Engine

Public Class PE076_RelacaoDadosEnviados_SS_Resumo
    Inherits ReportDocument

    Public Sub New()
        ' Passes the PE075 names except Ano, so five names plus both sections.
        MyBase.New(Nothing, 1, "CodigoSS, MesReferencia, NIF, NomeEntidade, NumeroSS", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE041_ReceitaCaixaPrevidencia_MinisterioEducacao
    Inherits ReportDocument

    Public Sub New()
        ' Four names, among them CodigoDepositante and DesignacaoDepositante, followed by both
        ' section calls.
        MyBase.New(Nothing, 1, "Ano, CodigoDepositante, DesignacaoDepositante, Mes", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

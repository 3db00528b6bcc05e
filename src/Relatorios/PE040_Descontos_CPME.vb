Imports CrystalDecisions.CrystalReports.Engine

Public Class PE040_Descontos_CPME
    Inherits ReportDocument

    Public Sub New()
        ' Passes 0 and ten names; the account name is NumConta here but NumeroConta in PE039.
        MyBase.New(Nothing, 0, "Ano, Banco, CodigoServicoDepositante, Data, Guia, Local, Mes, NomeEscola, NumConta, Quantia",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

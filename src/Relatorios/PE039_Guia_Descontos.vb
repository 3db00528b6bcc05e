Imports CrystalDecisions.CrystalReports.Engine

Public Class PE039_Guia_Descontos
    Inherits ReportDocument

    Public Sub New()
        ' Also passes 0, then twelve names; it shares Ano, Data, Guia, Local and Mes with PE040.
        MyBase.New(Nothing, 0, "Ano, Data, EntidadeDescontos, Guia, Importancia, Local, Mes, NIF, NomeFuncionario, NumeroConta, Quantia Entregue, SeparadorDe",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

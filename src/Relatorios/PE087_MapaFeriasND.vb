Imports CrystalDecisions.CrystalReports.Engine

Public Class PE087_MapaFeriasND
    Inherits ReportDocument

    Public Sub New()
        ' Also passes the seven names ending in TipoCategoria, as both PE086 classes do.
        MyBase.New(Nothing, 1, "AnoLista, Cargo, Escola, IncluiPedidoFerias, MostraAssinatura, NomeDetentorCargo, TipoCategoria",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE086_MapaFeriasNDResumo
    Inherits ReportDocument

    Public Sub New()
        ' Seven names shared with PE086_V2 and PE087; PE088 swaps TipoCategoria for C1..52.
        MyBase.New(Nothing, 1, "AnoLista, Cargo, Escola, IncluiPedidoFerias, MostraAssinatura, NomeDetentorCargo, TipoCategoria",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

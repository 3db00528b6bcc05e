Imports CrystalDecisions.CrystalReports.Engine

Public Class PE088_MapaFerias
    Inherits ReportDocument

    Public Sub New()
        ' Replaces TipoCategoria with the ranged entry C1..52, passed as written after the six
        ' shared names.
        MyBase.New(Nothing, 1, "AnoLista, Cargo, Escola, IncluiPedidoFerias, MostraAssinatura, NomeDetentorCargo, C1..52",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE032_Ficha_Vencimentos
    Inherits ReportDocument

    Public Sub New()
        ' Mixes plain names with the ranged entries Abono1..8 and Desconto1..4, passed as written.
        MyBase.New(Nothing, 1, "AnoCivil, Categoria, Nome, Processo, Abono1..8, Desconto1..4", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

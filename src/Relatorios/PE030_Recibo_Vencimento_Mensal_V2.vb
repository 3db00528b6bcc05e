Imports CrystalDecisions.CrystalReports.Engine

Public Class PE030_Recibo_Vencimento_Mensal_V2
    Inherits ReportDocument

    Public Sub New()
        ' Also identical to PE030_Recibo_Vencimento_Mensal: 19 names, then Sub0.rpt, Sub1.rpt and
        ' a 17-name Sub2.rpt. Five classes repeat the 19-name string, so a renamed field needs
        ' each copy checked.
        MyBase.New(Nothing, 1, "Ano, CategoriaProfissional, Horario, Indice, LBIndiceOuNivel, Mes, MostraRecibo2, NIB, NIF, Nome, Observacoes, Processo, SituacaoFiscal, TaxaCambio, TotalReceber, TotalReceberMT, TxIRS, Vencimento, VencimentoBase",
            New ReportDocument("Sub0.rpt", 1, "MoradaEscola, NIFEscola, NomeEscola"),
            New ReportDocument("Sub1.rpt", 1, "MoradaEscola, NIFEscola, NomeEscola"),
            New ReportDocument("Sub2.rpt", 1, "Ano, CategoriaProfissional, Horario, Indice, Mes, NIB, NIF, Nome, Observacoes, Processo, SituacaoFiscal, TaxaCambio, TotalReceber, TotalReceberMT, TxIRS, Vencimento, VencimentoBase"))
    End Sub
End Class

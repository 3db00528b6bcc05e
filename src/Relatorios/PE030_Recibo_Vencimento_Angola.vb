Imports CrystalDecisions.CrystalReports.Engine

Public Class PE030_Recibo_Vencimento_Angola
    Inherits ReportDocument

    Public Sub New()
        ' Makes no section calls; instead it passes one Sub0.rpt sub-report with its own three
        ' names: MoradaEscola, NIFEscola and NomeEscola.
        MyBase.New(Nothing, 1, "Ano, CategoriaProfissional, Indice, Mes, NIB, NIF, NISS, Nome, Observacoes, Processo, TotalReceber, VencimentoBase",
            New ReportDocument("Sub0.rpt", 1, "MoradaEscola, NIFEscola, NomeEscola"))
    End Sub
End Class

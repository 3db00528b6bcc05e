Imports CrystalDecisions.CrystalReports.Engine

Public Class PE031_IRS_RetencaoNaFonte_Global
    Inherits ReportDocument

    Public Sub New()
        ' Same 17 names and both sections as PE031_IRS_RetencaoNaFonte, in identical order; the
        ' two constructors are alike character for character, apart from the class name.
        MyBase.New(Nothing, 1, "Ano, AnosAnterioresH, Categoria, CategoriaH, ColunaTributavel, ContribuicoesH, EscondeRendimentosH, IRSExtraH, IRSH, MoradaEntidadePagadora, MoradaTitularRendimentos, NIF_EntidadePagadora, NIF_TitularRendimentos, Nome_EntidadePagadora, Nome_TitularRendimentos, Sindicatos, TributavelH",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

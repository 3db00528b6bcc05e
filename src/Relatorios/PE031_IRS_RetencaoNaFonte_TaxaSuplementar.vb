Imports CrystalDecisions.CrystalReports.Engine

Public Class PE031_IRS_RetencaoNaFonte_TaxaSuplementar
    Inherits ReportDocument

    Public Sub New()
        ' Keeps only Ano and the six EntidadePagadora and TitularRendimentos names from the
        ' 17-name PE031 list.
        MyBase.New(Nothing, 1, "Ano, MoradaEntidadePagadora, MoradaTitularRendimentos, NIF_EntidadePagadora, NIF_TitularRendimentos, Nome_EntidadePagadora, Nome_TitularRendimentos",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE028_Relacao_Anual_IRS
    Inherits ReportDocument

    Public Sub New()
        ' Passes 23 names: Ano and Anual, then seven T_ groups of three (AnoAnterior, AnoCorrente,
        ' Final). The TS groups spell CorrenteAno, and every name goes as written.
        MyBase.New(Nothing, 1, "Ano, Anual, T_IRSAnoAnterior, T_IRSAnoCorrente, T_IRSFinal, T_OutrosAnoAnterior, T_OutrosAnoCorrente, T_OutrosFinal, T_SSAnoAnterior, T_SSAnoCorrente, T_SSFinal, T_SindicatoAnoAnterior, T_SindicatoAnoCorrente, T_SindicatoFinal, T_TSIRSAnoAnterior, T_TSIRSCorrenteAno, T_TSIRSFinal, T_TSTribAnoAnterior, T_TSTribCorrenteAno, T_TSTribFinal, T_TributavelAnoAnterior, T_TributavelAnoCorrente, T_TributavelFinal",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

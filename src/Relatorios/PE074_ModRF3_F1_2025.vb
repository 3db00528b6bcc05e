Imports CrystalDecisions.CrystalReports.Engine

Public Class PE074_ModRF3_F1_2025
    Inherits ReportDocument

    Public Sub New()
        ' Drops C2, D1..D4, ND1..ND4, T1..T8, TTotal, EscondeFoter and Folha from the 2023 list,
        ' leaving 41 names.
        MyBase.New(Nothing, 2, "ADSE, Ano, C1, C3, C4, C5, C6, C7, C8, CGA, Cap, CodigoEscola, Contribuinte, Dia, Div, Email, Esconde, FF, Fax, IRS, Localidade, Mes, MesData, Min, NIB1, NIB2, NIB3, NReq, NomeEscola, OutrosDesc, Programa, Quantia, SS, Sec, Sub, Telef, Total, TotalAbonos, TotalAnexoII, TotalLiqEDescontos, TotalLiquido")
    End Sub
End Class

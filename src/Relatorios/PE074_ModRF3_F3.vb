Imports CrystalDecisions.CrystalReports.Engine

Public Class PE074_ModRF3_F3
    Inherits ReportDocument

    Public Sub New()
        ' Carries no year suffix, yet it passes 2 and the same 61-name list as the 2023 F1 and F2
        ' classes, while the undated F1 and F2 pass 0 and no names.
        MyBase.New(Nothing, 2, "ADSE, Ano, C1, C2, C3, C4, C5, C6, C7, C8, CGA, Cap, CodigoEscola, Contribuinte, D1, D2, D3, D4, Dia, Div, Email, Esconde, EscondeFoter, FF, Fax, Folha, IRS, Localidade, Mes, MesData, Min, ND1, ND2, ND3, ND4, NIB1, NIB2, NIB3, NReq, NomeEscola, OutrosDesc, Programa, Quantia, SS, Sec, Sub, T1, T2, T3, T4, T5, T6, T7, T8, TTotal, Telef, Total, TotalAbonos, TotalAnexoII, TotalLiqEDescontos, TotalLiquido")
    End Sub
End Class

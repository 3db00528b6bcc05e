Imports CrystalDecisions.CrystalReports.Engine

Public Class PE074_ModRF3_F2_2025
    Inherits ReportDocument

    Public Sub New()
        ' Compared with F1_2025, it adds T1, T3..T8, TTotal, EscondeFoter and Folha, and omits
        ' Cap, Div, Email, Esconde, Fax, Mes, Min, Sec, Sub and Telef.
        MyBase.New(Nothing, 2, "ADSE, Ano, C1, C3, C4, C5, C6, C7, C8, CGA, CodigoEscola, Contribuinte, Dia, EscondeFoter, FF, Folha, IRS, Localidade, MesData, NIB1, NIB2, NIB3, NReq, NomeEscola, OutrosDesc, Programa, Quantia, SS, T1, T3, T4, T5, T6, T7, T8, TTotal, Total, TotalAbonos, TotalAnexoII, TotalLiqEDescontos, TotalLiquido")
    End Sub
End Class

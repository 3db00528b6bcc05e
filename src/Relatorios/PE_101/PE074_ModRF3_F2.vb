Imports CrystalDecisions.CrystalReports.Engine

Namespace PE_101
    Public Class PE074_ModRF3_F2
        Inherits ReportDocument

        Public Sub New()
            ' Shares the NIBADSE, NIBIRS, NCADSE and NCIRS names with the PE_101 F1, adds T1..T8,
            ' TTotal, EscondeFoter and Folha, and is passed with 2.
            MyBase.New(Nothing, 2, "ADSE, Ano, C1, C2, C3, C4, C5, C6, C7, C8, CodigoEscola, Contribuinte, Dia, EscondeFoter, FF, Folha, IRS, Localidade, MesData, NCADSE, NCIRS, NIB1, NIB2, NIB3, NIBADSE1, NIBADSE2, NIBADSE3, NIBIRS1, NIBIRS2, NIBIRS3, NReq, NomeEscola, Programa, Quantia, T1, T2, T3, T4, T5, T6, T7, T8, TTotal, Total, TotalAbonos, TotalAnexoII")
        End Sub
    End Class
End Namespace

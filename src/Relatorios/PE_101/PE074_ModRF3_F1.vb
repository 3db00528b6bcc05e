Imports CrystalDecisions.CrystalReports.Engine

Namespace PE_101
    Public Class PE074_ModRF3_F1
        Inherits ReportDocument

        Public Sub New()
            ' The PE_101 namespace makes this a distinct type from the other PE074_ModRF3_F1. It
            ' passes 2, with NIBADSE1..3, NIBIRS1..3, NCADSE and NCIRS written out.
            MyBase.New(Nothing, 2, "ADSE, Ano, C1, C2, C3, C4, C5, C6, C7, C8, Cap, CodigoEscola, Contribuinte, Dia, Div, Email, Esconde, FF, Fax, IRS, Localidade, Mes, MesData, Min, NCADSE, NCIRS, NIB1, NIB2, NIB3, NIBADSE1, NIBADSE2, NIBADSE3, NIBIRS1, NIBIRS2, NIBIRS3, NReq, NomeEscola, Programa, Quantia, Sec, Sub, Telef, Total, TotalAbonos, TotalAnexoII")
        End Sub
    End Class
End Namespace

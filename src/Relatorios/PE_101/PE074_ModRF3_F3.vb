Imports CrystalDecisions.CrystalReports.Engine

Namespace PE_101
    Public Class PE074_ModRF3_F3
        Inherits ReportDocument

        Public Sub New()
            ' Passes 1, not 2, with seventeen names built around the D1..D4 and ND1..ND4 groups.
            MyBase.New(Nothing, 1, "Ano, CodigoEscola, D1, D2, D3, D4, Dia, Folha, Localidade, Mes, MesData, ND1, ND2, ND3, ND4, NReq, NomeEscola")
        End Sub
    End Class
End Namespace

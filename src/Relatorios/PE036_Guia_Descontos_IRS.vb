Imports CrystalDecisions.CrystalReports.Engine

Public Class PE036_Guia_Descontos_IRS
    Inherits ReportDocument

    Public Sub New()
        ' Extends Ano, Entidade and Mes with an A value, an H value and a name for each of FF111,
        ' FF123 and FF242.
        MyBase.New(Nothing, 1, "Ano, Entidade, FF111A, FF111H, FF123A, FF123H, FF242A, FF242H, Mes, NomeFF111, NomeFF123, NomeFF242",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

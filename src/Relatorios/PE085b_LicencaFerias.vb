Imports CrystalDecisions.CrystalReports.Engine

Public Class PE085b_LicencaFerias
    Inherits ReportDocument

    Public Sub New()
        ' Same fourteen names and sections as PE085_LicencaFerias; the four LicencaFerias classes
        ' differ only in name, so each list is edited separately.
        MyBase.New(Nothing, 1, "AnoLista, AssinaturaFuncionario, Cargo, Categoria, Dias_Ferias_A_Gozar, FaltasDescontar1, FaltasDescontar2, FaltasDescontar3, Ferias, FeriasJaGozadas, FeriasTempos, Nome, NumProc, TextoFaltasDescontar3",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE005_Ficha_Biografica
    Inherits ReportDocument

    Public Sub New()
        ' The twelve names are in alphabetical order and joined by commas and spaces in one
        ' string.
        MyBase.New(Nothing, 1, "Categoria, Cod_Postal, DataNascimento, Email, Escalao, EstadoCivil, Grupo, Morada, Naturalidade, Nome, NumBi, Telefone", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE020_Mapa_Faltas_Anual_Nao_Docente
    Inherits ReportDocument

    Public Sub New()
        ' Identical in every argument to PE007, nested Sub2.rpt document included, and each
        ' construction builds its own nested instance.
        MyBase.New(Nothing, 1, "AnoLectivo, NomeFuncionario, NumProcesso",
            Seccoes.Cabecalho(),
            Rodape(),
            New ReportDocument("Sub2.rpt", 1, ""))
    End Sub
End Class

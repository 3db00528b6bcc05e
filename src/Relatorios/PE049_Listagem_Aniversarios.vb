Imports CrystalDecisions.CrystalReports.Engine

Public Class PE049_Listagem_Aniversarios
    Inherits ReportDocument

    Public Sub New()
        ' MesAniversario is the single name passed before both sections.
        MyBase.New(Nothing, 1, "MesAniversario", Seccoes.Cabecalho(), Rodape())
    End Sub
End Class

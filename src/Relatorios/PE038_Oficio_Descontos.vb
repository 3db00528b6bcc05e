Imports CrystalDecisions.CrystalReports.Engine

Public Class PE038_Oficio_Descontos
    Inherits ReportDocument

    Public Sub New()
        ' Passes 0 as the second argument where most reports here pass 1, then ten names and both
        ' sections.
        MyBase.New(Nothing, 0, "Ano, Assunto, Cargo, CodigoPostal, EntidadeDescontos, Mes, Morada, NomeDetentorCargo, Oficio, Processo",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

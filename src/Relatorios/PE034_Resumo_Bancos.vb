Imports CrystalDecisions.CrystalReports.Engine

Public Class PE034_Resumo_Bancos
    Inherits ReportDocument

    Public Sub New()
        ' Names come in FF111, FF123 and FF242 triples of Func, Nome and Valor; FFTodas appears
        ' only as Func and Valor.
        MyBase.New(Nothing, 1, "Ano, FuncFF111, FuncFF123, FuncFF242, FuncFFTodas, Mes, Moeda, MostraDetalhes, NomeFF111, NomeFF123, NomeFF242, ValorFF111, ValorFF123, ValorFF242, ValorFFTodas",
            Seccoes.Cabecalho(),
            Rodape())
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class PE006_Boletim_Apresentacao
    Inherits ReportDocument

    Public Sub New()
        ' Passes 0 where every other report here passes 1. It also adds a fourth argument, a
        ' nested ReportDocument built from Sub2.rpt with 1 and an empty name list.
        MyBase.New(Nothing, 0, "ArquivoBI, Categoria, Cod_Postal, Conc/BFiscal, DataNascimento, Email, EmissaoBI, Escalao, EstadoCivil, Grupo, Habilitacao, Indice_Vencimento, Localidade, Morada, NIB, Naturalidade, Nome, NumAbonos, NumBi, NumContribuinte, NumDependentes, NumDependentesDeficientes, Observacoes, Telefone, Telemovel, TitularesIRS, Ultm_Estab_Ensino_Quadro, Ultm_Estab_Ensino_Servico, ValidadeBI",
            Seccoes.Cabecalho(),
            Rodape(),
            New ReportDocument("Sub2.rpt", 1, ""))
    End Sub
End Class

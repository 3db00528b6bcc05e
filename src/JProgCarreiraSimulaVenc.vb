Imports InovarServices.DALDTOs

''' <summary>The career-progression simulation of a month's salaries: for each person, the net pay now and with the new base pay, and the difference.</summary>
Public Class JProgCarreiraSimulaVenc
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents DGSimulacao As Gizmox.WebGUI.Forms.DataGridView

    Public Sub New()
        DGSimulacao = New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ReadOnly = True}
        For Each c In {"Grupo", "Funcionário", "Vencimento Base", "Novo Vencimento Base", "Líquido", "Novo Líquido", "Diferença"}
            DGSimulacao.Columns.Add(c, c)
        Next
        Controls.Add(DGSimulacao)
        Size = New Size(900, 500)
        Text = "Simulação de Vencimentos"
    End Sub

    ''' <summary>Each group's people, with the salary now (first) and simulated (second).</summary>
    Public Sub PopulateForm(ByVal Simulacao As Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento))))
        DGSimulacao.Rows.Clear()
        For Each grupo In Simulacao
            For Each pessoa In grupo.Value
                Dim atual = pessoa.Value(0).Vencimentos_DadosFunc, novo = pessoa.Value(1).Vencimentos_DadosFunc
                DGSimulacao.Rows.Add(grupo.Key, pessoa.Key, Utils.FormatarTexto2CasaDecimais(atual.Vencimento_Horario), Utils.FormatarTexto2CasaDecimais(novo.Vencimento_Horario),
                                     Utils.FormatarTexto2CasaDecimais(atual.Total_Receber), Utils.FormatarTexto2CasaDecimais(novo.Total_Receber),
                                     Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(novo.Total_Receber - atual.Total_Receber, 2)))
            Next
        Next
    End Sub

End Class

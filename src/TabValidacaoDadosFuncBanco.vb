' Lists employee validation records in a grid and opens a JVencimento dialog for the
' double-clicked row. PopulateForm must run first, because it stores the year, month and flag that
' the handler forwards, and it tags each row with its record.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources

Public Class TabValidacaoDadosFuncBanco

    ''' <summary>
    ''' Set by PopulateForm and passed on unchanged to the dialog. It stays 0 until PopulateForm
    ''' runs.
    ''' </summary>
    Private AnoValidacao As Integer = 0
    Private MesValidacao As Integer = 0
    Private _ValidaAnoMes As Boolean = False

    Public Sub PopulateForm(listaFuncionarios As List(Of InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc), Ano As Integer, Mes As Integer, ValidaAnoMes As Boolean)

        Me.Cursor = Cursors.WaitCursor
        DGFuncionarios.Clear()
        AnoValidacao = Ano
        MesValidacao = Mes
        _ValidaAnoMes = ValidaAnoMes

        For Each item In listaFuncionarios

            DGFuncionarios.Rows.Add(New Object() {item.Numero_Processo, item.Nome_Funcionario, item.Valor_Abonos, item.Valor_Descontos, item.Valor_Receber})
            ' The handler reads fields not shown in the columns, such as PK_Pessoal and
            ' PK_Vencimento, from this Tag.
            DGFuncionarios.LastRow.Tag = item

        Next

        ' Each row keeps its Tag when sorted, so a row still maps to its own record.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick

        If DGFuncionarios.CurrentRow IsNot Nothing Then

            Dim FuncSelec As InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc = DGFuncionarios.CurrentRow.Tag

            Dim Vencimento As New JVencimento
            Vencimento.PopulateForm(FuncSelec.PK_Pessoal, FuncSelec.Numero_Processo, FuncSelec.Nome_Funcionario, FuncSelec.Pessoal_Docente, AnoValidacao, MesValidacao, FuncSelec.PK_Vencimento, _ValidaAnoMes)
            ' Modal, so the grid is not refreshed after the dialog closes.
            Vencimento.ShowDialog()

        End If

    End Sub



End Class

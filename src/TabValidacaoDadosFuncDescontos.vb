' Lists employee validation records in a grid and opens a detail dialog for a double-clicked row.
' PopulateForm clears and refills the grid, tags each row with its record, stores the year, month
' and validation flag, and shows or hides the two value columns. The double-click handler reads
' the row's tagged record and those stored values to fill and show a JVencimento dialog.
Imports Gizmox.WebGUI.Forms
Imports System.Web
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL

Public Class TabValidacaoDadosFuncDescontos
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Set by PopulateForm and read only by the double-click handler, so the dialog gets the values
    ''' from the latest population.
    ''' </summary>
    Private AnoValidacao As Integer = 0
    Private MesValidacao As Integer = 0
    Private _ValidaAnoMes As Boolean = False

    Public Sub PopulateForm(ByVal listaFuncionarios As List(Of DTOValidadorDadosFunc), ByVal Ano As Integer, ByVal Mes As Integer, MostraValores As Boolean, TituloColunaDesconto As String, ByVal ValidaAnoMes As Boolean)
        Cursor = Cursors.WaitCursor
        DGFuncionarios.Clear()

        AnoValidacao = Ano
        MesValidacao = Mes
        _ValidaAnoMes = ValidaAnoMes

        dgtDesconto.HeaderText = TituloColunaDesconto

        For Each iDTOValidator As DTOValidadorDadosFunc In listaFuncionarios
            DGFuncionarios.Rows.Add(iDTOValidator.Numero_Processo, _
                                    iDTOValidator.Nome_Funcionario, _
                                    iDTOValidator.Outras_Observacoes, _
                                    iDTOValidator.Valor_Abonos, _
                                    iDTOValidator.Valor_Descontos)
            ' The whole record goes in the Tag so that PK_Pessoal and PK_Vencimento, which have no
            ' grid column, can be recovered on double-click.
            DGFuncionarios.LastRow.Tag = iDTOValidator
        Next

        ' With the value columns hidden, the discount column widens from 80 to 210.
        If MostraValores = False Then
            dgtMesAnterior.Visible = False
            dgtMesAtual.Visible = False
            dgtDesconto.Width = 210
        Else
            dgtMesAnterior.Visible = True
            dgtMesAtual.Visible = True
            dgtDesconto.Width = 80
        End If

        'Ordenação Ascendente por Nome
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Cursor = Cursors.Default
    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick
        If Not DGFuncionarios.CurrentRow Is Nothing Then
            ' DirectCast works because each row added by PopulateForm carries its record as Tag.
            Dim iDTO As DTOValidadorDadosFunc = DirectCast(DGFuncionarios.CurrentRow.Tag, DTOValidadorDadosFunc)
            Dim f As New JVencimento
            f.PopulateForm(iDTO.PK_Pessoal, iDTO.Numero_Processo, iDTO.Nome_Funcionario, iDTO.Pessoal_Docente, AnoValidacao, MesValidacao, iDTO.PK_Vencimento, _ValidaAnoMes)
            ' ShowDialog blocks until the dialog closes, and the grid is not reloaded afterwards.
            f.ShowDialog()
        End If
    End Sub

End Class

' Shows a list of employee validation results in a grid and lets the user open a detail dialog for
' a flagged row. PopulateForm must run first. It stores the year, month and error type, lays out
' and fills the grid for that type, and tags each row with its DTO. The double-click handler then
' reads those fields and the selected row's tag to open a pay-log dialog, a pay-record dialog, or
' nothing.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

Public Class TabValidacaoDadosFuncGeral
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Year and month of the validation, kept so the dialogs open on the same period. They stay 0
    ''' until PopulateForm is called.
    ''' </summary>
    Dim AnoValidacao As Integer = 0
    Dim MesValidacao As Integer = 0
    Dim _ValidaAnoMes As Boolean = False
    ''' <summary>
    ''' Error type of the current listing. It chooses both the grid layout and the double-click
    ''' action.
    ''' </summary>
    Dim _TipoErro As TipoErroValidacao

    Public Sub PopulateForm(ByVal listaFuncionarios As List(Of DTOValidadorDadosFunc), ByVal Ano As Integer,
                            ByVal Mes As Integer, ByVal TipoErro As TipoErroValidacao, ByVal ValidaAnoMes As Boolean)

        Me.Cursor = Cursors.WaitCursor
        Me.DGFuncionarios.Clear()
        AnoValidacao = Ano
        MesValidacao = Mes
        _ValidaAnoMes = ValidaAnoMes
        _TipoErro = TipoErro


        Select Case TipoErro
            Case TipoErroValidacao.TabelaVencimentos

                For Each func As DTOValidadorDadosFunc In listaFuncionarios
                    DGFuncionarios.Rows.Add(" ", func.Nome_Funcionario, func.Valor_Abonos)
                    ' The DTO rides in the row's Tag so the double-click handler can recover it.
                    ' The Tag moves with its row, so the later sort keeps this link.
                    DGFuncionarios.LastRow.Tag = func
                Next
                ' The first column holds only a blank here, so it is hidden. The third column
                ' shows Valor_Abonos as a right-aligned difference.
                DGFuncionarios.Columns(dgtProcesso.Name).Visible = False
                DGFuncionarios.Columns(dgtNome.Name).HeaderText = "Fonte de Financiamento"
                DGFuncionarios.Columns(dgtObservacoes.Name).HeaderText = "Diferença"
                DGFuncionarios.Columns(dgtObservacoes.Name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Case TipoErroValidacao.NumeroFolha
                For Each func As DTOValidadorDadosFunc In listaFuncionarios
                    ' In this layout the second column holds PK_Pessoal and the third holds
                    ' Numero_Processo.
                    DGFuncionarios.Rows.Add(" ", func.PK_Pessoal, func.Numero_Processo)
                    DGFuncionarios.LastRow.Tag = func
                Next
                DGFuncionarios.Columns(dgtProcesso.Name).Visible = False
                DGFuncionarios.Columns(dgtNome.Name).HeaderText = "Fonte de Financiamento"
                DGFuncionarios.Columns(dgtObservacoes.Name).HeaderText = "Numero Folha"
                DGFuncionarios.Columns(dgtObservacoes.Name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            Case Else

                ' Default layout for every other error type: process number, name and free-text
                ' observations.
                For Each func As DTOValidadorDadosFunc In listaFuncionarios
                    DGFuncionarios.Rows.Add(func.Numero_Processo, func.Nome_Funcionario, func.Outras_Observacoes)
                    DGFuncionarios.LastRow.Tag = func
                Next

                ' For this type, the first two columns get fixed widths, observations fill the
                ' rest and text wraps. Rows are then resized so long observations show in full.
                If TipoErro = TipoErroValidacao.TotalRetroativoDifApurado Then
                    dgtProcesso.Width = 70
                    dgtNome.Width = 240
                    dgtObservacoes.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    DGFuncionarios.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
                    DGFuncionarios.AutoResizeRows()
                End If
        End Select

        ' Sorts on the second column whatever it holds in the chosen layout, for example
        ' PK_Pessoal under NumeroFolha.
        Me.DGFuncionarios.Sort(Me.DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick

        ' Select Case stops at the first match. The empty cases below therefore remove those types
        ' from the later Validacao01 To Validacao92 range, and double-clicking their rows does
        ' nothing.
        Select Case _TipoErro

            Case TipoErroValidacao.TotalFonteFinanciamentoDifApurado

                If DGFuncionarios.CurrentRow Is Nothing Then Exit Sub
                Dim DTOFuncionario As DTOValidadorDadosFunc = DGFuncionarios.CurrentRow.Tag

                ' Outras_Observacoes, filled by the default layout, is passed as the funding
                ' source, with FKVencimento set to -1.
                Dim frmTabRet As New JVencimentosLog With {.AnoVenc = AnoValidacao,
                                                       .MesVenc = MesValidacao,
                                                       .FonteFinanciamento = DTOFuncionario.Outras_Observacoes,
                                                       .FKVencimento = -1,
                                                       .PKPessoal = DTOFuncionario.PK_Pessoal}
                frmTabRet.PopulateForm()
                frmTabRet.ShowDialog()
                Exit Sub

            Case TipoErroValidacao.NumeroFolha

            Case TipoErroValidacao.TabelaVencimentos

            Case TipoErroValidacao.Abono62_11c

            Case TipoErroValidacao.Abono75_2a

            Case TipoErroValidacao.Abono75_2b

            Case TipoErroValidacao.Abono56_6c

            Case TipoErroValidacao.AbonoJovemDifNumero

            Case TipoErroValidacao.Validacao03, TipoErroValidacao.Validacao06, TipoErroValidacao.Validacao07,
                 TipoErroValidacao.Validacao08, TipoErroValidacao.Validacao09, TipoErroValidacao.Validacao10,
                 TipoErroValidacao.Validacao11, TipoErroValidacao.Validacao12, TipoErroValidacao.Validacao13,
                 TipoErroValidacao.Validacao14, TipoErroValidacao.Validacao16, TipoErroValidacao.Validacao17,
                 TipoErroValidacao.Validacao19, TipoErroValidacao.Validacao20, TipoErroValidacao.Validacao21,
                 TipoErroValidacao.Validacao22, TipoErroValidacao.Validacao25, TipoErroValidacao.Validacao26,
                 TipoErroValidacao.Validacao27, TipoErroValidacao.Validacao34, TipoErroValidacao.Validacao38,
                 TipoErroValidacao.Validacao40, TipoErroValidacao.Validacao71, TipoErroValidacao.Validacao72,
                 TipoErroValidacao.Validacao85, TipoErroValidacao.Validacao91

            ' Matches on the enum's underlying values. Any type in this span not caught above
            ' opens the pay-record dialog for the selected row.
            Case TipoErroValidacao.Validacao01 To TipoErroValidacao.Validacao92
                If Not (DGFuncionarios.CurrentRow Is Nothing) Then
                    Dim DTOFuncionario As DTOValidadorDadosFunc = DGFuncionarios.CurrentRow.Tag
                    Dim frmJuventude As New JVencimento

                    ' AbonoJovemDifNumero is caught by an earlier empty case, so the last argument
                    ' is False whenever this line runs.
                    frmJuventude.PopulateForm(DTOFuncionario.PK_Pessoal, DTOFuncionario.Numero_Processo, _
                                              DTOFuncionario.Nome_Funcionario, DTOFuncionario.Pessoal_Docente, _
                                              AnoValidacao, MesValidacao, DTOFuncionario.PK_Vencimento, _TipoErro = TipoErroValidacao.AbonoJovemDifNumero)
                    frmJuventude.ShowDialog()
                End If
        End Select


    End Sub

 
End Class

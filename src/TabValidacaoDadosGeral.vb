' Lists employee records (process number, name, observations) in a grid whose tooltips and sorting
' depend on the error type, and exports the visible grid to an Excel file. PopulateForm must run
' first, because it stores the list and error type in the two fields that the double-click handler
' reads later. For HabErrada and ProfErrada, an administrator who is not a services user can
' double-click a row to open JProvimentoEscola with the whole stored list. The export reads the
' grid's current rows and visible columns, so it follows any sort already applied.
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Public Class TabValidacaoDadosGeral
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Stays NaoRenova until PopulateForm runs, so a double-click before then opens nothing.
    ''' </summary>
    Private _TipoErro As TipoErroValidacaoPessoal = TipoErroValidacaoPessoal.NaoRenova
    Private _listaFuncionarios As New List(Of DTOValidadorPessoalDadosFunc)

    Public Sub PopulateForm(ByVal listaFuncionarios As List(Of DTOValidadorPessoalDadosFunc), ByVal TipoErro As TipoErroValidacaoPessoal)
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first makes each call replace the rows rather than append to them.
        DGFuncionarios.Clear()
        _TipoErro = TipoErro
        _listaFuncionarios = listaFuncionarios

        Select Case TipoErro
            ' These four types put the full observation text in a tooltip and wrap that column, so
            ' long notes stay readable.
            Case TipoErroValidacaoPessoal.NaoRenova,
                   TipoErroValidacaoPessoal.ErrorDescricao,
                   TipoErroValidacaoPessoal.FaltaTipoSitProf,
                   TipoErroValidacaoPessoal.FaltaTipoHab

                For Each item In listaFuncionarios
                    DGFuncionarios.Rows.Add(item.Numero_Processo, item.Nome_Funcionario, item.Outras_Observacoes)
                    With DGFuncionarios.LastRow
                        ' The row keeps its source item in Tag, which ties the row back to its
                        ' record.
                        .Tag = item
                        .Cells(dgtObservacoes.Name).ToolTipText = item.Outras_Observacoes
                        Me.dgtObservacoes.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    End With
                Next

            Case Else
                For Each item In listaFuncionarios
                    DGFuncionarios.Rows.Add(item.Numero_Processo, item.Nome_Funcionario, item.Outras_Observacoes)
                    With DGFuncionarios.LastRow
                        .Tag = item
                        ' Only these two types get the hint, matching the only types the
                        ' double-click handler acts on.
                        If {TipoErroValidacaoPessoal.HabErrada, TipoErroValidacaoPessoal.ProfErrada}.Contains(TipoErro) Then
                            .Cells(dgtProcesso.Name).ToolTipText = "Duplo click para corrigir"
                            .Cells(dgtNome.Name).ToolTipText = "Duplo click para corrigir"
                        End If
                    End With
                Next
        End Select
        DGFuncionarios.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Rows are resized after wrapping is switched on, so their heights fit the wrapped text.
        DGFuncionarios.AutoResizeRows()
        ' FaltaTipoHab keeps the list's own order. Every other type is sorted by name, so a list
        ' given as B, A is shown as A, B.
        If TipoErro <> TipoErroValidacaoPessoal.FaltaTipoHab Then
            DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), ListSortDirection.Ascending)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFuncionarios.CellDoubleClick
        If Not DGFuncionarios.CurrentRow Is Nothing Then
            If UserHelper.TipoUtilizadorProgramaAdministrador AndAlso Not UserHelper.TipoUtilizadorProgramaServicos Then
                Select Case _TipoErro
                    Case TipoErroValidacaoPessoal.HabErrada, TipoErroValidacaoPessoal.ProfErrada
                        Me.Cursor = Cursors.WaitCursor
                        Dim userControl As New JProvimentoEscola
                        ' The dialog gets the whole list stored by PopulateForm, not only the
                        ' clicked row.
                        userControl.PopulateForm(_listaFuncionarios)
                        userControl.ShowDialog()
                        Me.Cursor = Cursors.Default
                End Select
            End If
        End If
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        ' An empty grid produces no file.
        If DGFuncionarios.Rows.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        'Adicionar colunas
        For Each col As Gizmox.WebGUI.Forms.DataGridViewColumn In DGFuncionarios.Columns
            If col.Visible = True Then
                ' The header text becomes the column name, so two visible columns with the same
                ' header would make Add throw.
                dt.Columns.Add(col.HeaderText, GetType(System.String))
            End If
        Next
        dt.AcceptChanges()
        'Adicionar linhas
        For Each dgRow As DataGridViewRow In DGFuncionarios.Rows
            Dim lstValues As New List(Of String)
            For Each col As Gizmox.WebGUI.Forms.DataGridViewColumn In DGFuncionarios.Columns
                If col.Visible = True Then
                    ' The same visibility filter and column order are used as for the headers, so
                    ' each value lands in its matching column by position.
                    lstValues.Add(CStr(dgRow.Cells(col.Name).Value))
                End If
            Next
            dt.Rows.Add(lstValues.ToArray)
        Next
        dt.AcceptChanges()
        SendFile(dt.ExportToNewByteArrayExcel, "Validacao.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class

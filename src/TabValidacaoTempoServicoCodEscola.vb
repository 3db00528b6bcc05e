' Shows employees whose school code must be entered, lets the user fill in each code and sends the
' valid ones to a service. PopulateForm builds one row per employee and stores that employee's DTO
' in the row's Tag, which both handlers read back. Double-clicking the code column opens a school
' search, whose event writes the chosen code into the current row. Saving sends the valid
' name-to-code pairs and then removes the rows that were sent.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL

Public Class TabValidacaoTempoServicoCodEscola

    ''' <summary>
    ''' The grid is cleared first, so each call replaces the whole list rather than adding to it.
    ''' </summary>
    Public Sub PopulateForm(listaFuncionarios As List(Of DTOValidadorPessoalDadosFunc))
        Me.Cursor = Cursors.WaitCursor

        DGTempoServico.Clear()

        For Each funcionario In listaFuncionarios
            Dim NomeMostrar As String = funcionario.Nome_Funcionario
            ' Observations are shown in parentheses after the name, so "Ana" with "Contract"
            ' displays as "Ana (Contract)".
            If Trim(funcionario.Outras_Observacoes) <> "" Then
                NomeMostrar += " (" + funcionario.Outras_Observacoes + ")"
            End If

            DGTempoServico.Rows.Add(NomeMostrar, "")
            DGTempoServico.LastRow.Tag = funcionario
        Next

        ' Wrapping together with AutoResizeRows lets long display names grow taller rows instead
        ' of being cut off.
        DGTempoServico.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGTempoServico.AutoResizeRows()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGFuncionarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGTempoServico.CellDoubleClick
        If DGTempoServico.CurrentRow IsNot Nothing Then

            ' The code-column check runs first, so only other columns reach the employee dialog.
            If e.ColumnIndex = dgtCodigoEscola.Index Then

                Dim JPesquisarEscola As New JPesquisarEscola
                AddHandler JPesquisarEscola.EscolheuEscola, AddressOf PesquisouEscola

                JPesquisarEscola.PopulateForm()
                JPesquisarEscola.ShowDialog()

            ElseIf e.RowIndex >= 0 Then

                Dim JFuncionariosTempoServ As New JFuncionariosTempoServ
                Dim Validador As DTOValidadorPessoalDadosFunc = DGTempoServico.Rows(e.RowIndex).Tag
                JFuncionariosTempoServ.PopulateForm(Validador.Nome_Funcionario)
                JFuncionariosTempoServ.ShowDialog()

            End If

        End If

    End Sub

    Private Sub PesquisouEscola(Codigo As String, Nome As String)
        ' This relies on CurrentRow still being the double-clicked row, which holds because the
        ' search dialog is modal.
        DGTempoServico.CurrentRow.Cells(dgtCodigoEscola.Name).Value = Codigo
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        If DGTempoServico.Rows.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim listaNomesCodigos As New Dictionary(Of String, String)
        Dim listaRowFuncionarios As New List(Of DataGridViewRow)

        For Each row As DataGridViewRow In DGTempoServico.Rows
            Dim CodigoEscola As String = Trim(row.Cells(dgtCodigoEscola.Name).Value)
            ' Codes shorter than four characters or not numeric, such as "123" or "12A4", are
            ' skipped, and those rows stay in the grid.
            If CodigoEscola.Length < 4 OrElse Not IsNumeric(CodigoEscola) Then
                Continue For
            End If
            Dim dtoVal As DTOValidadorPessoalDadosFunc = row.Tag
            ' Keyed by employee name, so when two rows share a name only the first row's code is
            ' sent; a later row with a different code is kept listed.
            If Not listaNomesCodigos.ContainsKey(dtoVal.Nome_Funcionario) Then
                listaNomesCodigos.Add(dtoVal.Nome_Funcionario, CodigoEscola)
            ElseIf listaNomesCodigos(dtoVal.Nome_Funcionario) <> CodigoEscola Then
                Continue For
            End If
            listaRowFuncionarios.Add(row)
        Next

        If listaNomesCodigos.Count > 0 Then
            Dim AuxServiceClient = New InovarServices.Pessoal.AuxiliosServiceNew
            AuxServiceClient.UpdateCodigosEscola_TempoServico(listaNomesCodigos, UserHelper.LogUtilizadorIP)

            ' Rows are removed only after the service call returns, so skipped rows remain for
            ' another attempt.
            For Each row As DataGridViewRow In listaRowFuncionarios
                DGTempoServico.Rows.Remove(row)
            Next
        End If

        Me.Cursor = Cursors.Default
    End Sub
End Class

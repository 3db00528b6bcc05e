' Lists the given validator entries in a grid, one row each, and exports that grid as an Excel
' download. PopulateForm fills the grid and puts each entry on its row's Tag. The export button
' then builds a table from those rows. It takes the process number and name from the tagged entry
' and the other columns from the grid cells, so the grid must be filled before export runs.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOsPESSOAL

Public Class MenuDiasHorIncomp

    Private Sub PreencheTabela(Lista As List(Of DTOValidadorDadosFunc))
        Me.Cursor = Cursors.WaitCursor
        DGDias.Clear()

        For Each item In Lista
            ' Outras_Observacoes must split into at least three "##" parts. For example, "A##B##C"
            ' gives note "A", month "B" and sign "C". Fewer parts make index 1 or 2 out of range.
            Dim St_Obs() As String = Split(item.Outras_Observacoes, "##")
            Dim Obs_dg As String = St_Obs(0)
            Dim MesRef As String = St_Obs(1)
            Dim sinal As String = St_Obs(2)

            DGDias.Rows.Add(item.Numero_Processo, item.Nome_Funcionario, Obs_dg, MesRef, sinal, item.Valor_Abonos, item.Valor_Descontos)
            ' The export reads the process number and name back from this Tag, so every grid row
            ' needs one.
            DGDias.LastRow.Tag = item
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm(Lista As List(Of DTOValidadorDadosFunc))
        Me.Cursor = Cursors.WaitCursor
        PreencheTabela(Lista)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btEx_Click(sender As Object, e As EventArgs) Handles btEx.Click

        Dim dtSaveAs As New DataTable

        dtSaveAs.Columns.Add("Processo", GetType(Integer))
        dtSaveAs.Columns.Add("Nome", GetType(String))
        dtSaveAs.Columns.Add("Mês Ref.", GetType(String))
        dtSaveAs.Columns.Add("Natureza", GetType(String))
        dtSaveAs.Columns.Add("Sinal", GetType(String))
        dtSaveAs.Columns.Add("Dias gravados", GetType(String))
        dtSaveAs.Columns.Add("Dias recalculados", GetType(String))
        ' AcceptChanges on the empty table only fixes the column schema before rows are added.
        dtSaveAs.AcceptChanges()

        For Each row As DataGridViewRow In DGDias.Rows
            Dim objFunc As DTOValidadorDadosFunc = row.Tag
            dtSaveAs.Rows.Add(objFunc.Numero_Processo, objFunc.Nome_Funcionario, CStr(row.Cells(dgtMesRef.Name).Value), CStr(row.Cells(dgtNatureza.Name).Value), CStr(row.Cells(dgtSinal.Name).Value), CStr(row.Cells(dgtDiasGravados.Name).Value), CStr(row.Cells(dgtDiasRecalculados.Name).Value))
        Next

        ' The table is converted to an in-memory Excel byte array and sent to the client as
        ' "DiasSS.xls".
        Me.SendFile(dtSaveAs.ExportToNewByteArrayExcel, "DiasSS.xls", DownloadContentType.XLS)

    End Sub
End Class

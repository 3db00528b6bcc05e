' Lists staff absences still awaiting dispatch and lets the user tick some and dispatch them in
' one service call. PopulateForm fills the grid from two queries, one with "S" over the school
' year and one with "N" over the civil year. Each grid row keeps its record in Tag for the later
' handlers. Saving asks for confirmation, sends the keys of the ticked rows, closes the form and
' then raises GravouDespachos. Clicking the info column opens the full absence record.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JDespacharFaltasGenerico

    ''' <summary>
    ''' Raised only after DespachaListaFaltas has returned and this form has been closed and
    ''' disposed.
    ''' </summary>
    Public Event GravouDespachos()

    Dim sFaltas As New InovarServices.Pessoal.FaltasService

#Region "Popular Form"

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        FillDGListaFaltas()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillDGListaFaltas()

        dgtInfo.Image = DirectCast(MyResources.GetIcon(MyResourcesIcons.infoIcon), Gizmox.WebGUI.Common.Resources.ResourceHandle)

        Dim lista As List(Of DTORegistoFaltasFuncionario)
        Dim d1 As Date
        Dim d2 As Date

        ' The first four characters of AnoLectivoTexto give the start year, so year Y covers 1
        ' September Y to 31 August Y+1.
        d1 = New Date(CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)), 9, 1).Date
        d2 = New Date(CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)) + 1, 8, 31).Date
        lista = sFaltas.GetFaltasFuncionarioPorDespachar(d1, d2, "S")

        ' Results for the active civil year are appended to the school-year list, not merged with
        ' it.
        d1 = New Date(UserHelper.AnoCivilAtivoNaSessao, 1, 1).Date
        d2 = New Date(UserHelper.AnoCivilAtivoNaSessao, 12, 31).Date
        lista.AddRange(sFaltas.GetFaltasFuncionarioPorDespachar(d1, d2, "N"))

        ' Rows from both queries are interleaved by classification description.
        For Each z In From x In lista Order By x._ClassificacaoFaltaDescricao

            DGListaFaltas.Rows.Add(z._ClassificacaoFaltaSigla, z._ClassificacaoFaltaDescricao, z.Letra, z.Data_Falta,
                                   Utils.DaDiaSemana(Utils.CDateMinha(z.Data_Falta), True), False)

            With DGListaFaltas.LastRow
                ' Despacha and the info-click handler read the record back from this Tag.
                .Tag = z
                .Cells(dgtFalta.Name).ToolTipText = z.NomeFalta

            End With

        Next

        DGListaFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGListaFaltas.AutoResizeRows()

    End Sub

#End Region

#Region "Gravar pela classe FaltasService"

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        Dim MsgBox2 As New MyYesOrNoMessageBox With {.TituloMensagem = "Despachar Faltas",
                                                    .ConteudoMensagem = "Despachar faltas assinaladas?"}
        ' Despacha runs only when the user clicks Yes.
        AddHandler MsgBox2.BotaoSimClicked, AddressOf Despacha
        MsgBox2.ShowDialog()
    End Sub

    Private Sub Despacha()

        Dim lista As New List(Of Integer)
        For Each rowDG As DataGridViewRow In DGListaFaltas.Rows
            If CBool(rowDG.Cells(dgtchkDeferido.Name).Value) = True Then
                Dim z As DTORegistoFaltasFuncionario = DirectCast(rowDG.Tag, DTORegistoFaltasFuncionario)
                lista.Add(z.PK_FaltaFuncionario)
            End If
        Next

        ' With nothing ticked, the user is warned and the form stays open.
        If lista.Count = 0 Then
            Utils.MostraMessageBox("Aviso", "Não assinalou nenhum registo")
            Exit Sub
        End If

        ' Mid keeps only the first 50 characters of the label and IP text.
        sFaltas.DespachaListaFaltas(lista, True, "", False, Mid("D.F.G - " & UserHelper.LogUtilizadorIP, 1, 50))

        Me.Close() : Me.Dispose()

        RaiseEvent GravouDespachos()

    End Sub
#End Region

#Region "Abrir Registo de Faltas"

    Private Sub DGListaFaltas_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGListaFaltas.CellContentClick

        ' Header clicks and clicks on any column other than info are ignored.
        If DGListaFaltas.CurrentRow Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex <> dgtInfo.Index Then Exit Sub

        Dim FaltaFunc As DTORegistoFaltasFuncionario = DirectCast(DGListaFaltas.CurrentRow.Tag, DTORegistoFaltasFuncionario)
        ' Only a teacher's ("S") opens the teaching record; any other value opens the non-teaching one.
        If FaltaFunc.Docente = "S" Then
            Dim O As New JFaltasCompletaDocente
            O.idComunicacaoFalta = FaltaFunc.FK_ComunicacaoFalta
            O.idFaltaFuncionario = FaltaFunc.PK_FaltaFuncionario
            O.PopulateForm(Nothing, FaltaFunc._FKPessoal)
            O.ShowDialog()

        Else
            Dim O As New JFaltasCompletaNaoDocente
            O.idComunicacaoFalta = FaltaFunc.FK_ComunicacaoFalta
            O.idFaltaFuncionario = FaltaFunc.PK_FaltaFuncionario
            O.PopulateForm(Nothing, FaltaFunc._FKPessoal)
            O.ShowDialog()

        End If

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each rowDG As DataGridViewRow In DGListaFaltas.Rows
            ' Sets every row's tick to the master box, overwriting any individual choices.
            rowDG.Cells(dgtchkDeferido.Name).Value = chkTodos.Checked
        Next
    End Sub
#End Region


End Class

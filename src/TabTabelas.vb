' Lists the absence types (Falta) in a grid with their service-time discount values, and lets the
' user create, edit or delete them. PopulateForm fills the grid and then applies the user's access
' profile. Each row's Tag holds its Falta object, which the double-click, refresh and delete
' handlers read back. Creating and editing open a JInserirFalta dialog whose GravouFalta event
' either reloads the whole grid or refreshes only the current row. Deletion refuses official or
' in-use types, asks for confirmation, then removes the discount record before the absence itself.
Imports Gizmox.WebGUI.Forms
Imports SubSonic
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs

Public Class TabTabelas
    Implements IConfigureAccess

    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Tabelas"
        End Get
    End Property

    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        FillDGListaDeFaltas()

        DefineAcesso()

        Cursor = Cursors.Default
    End Sub

    Private Sub FillDGListaDeFaltas()
        Cursor = Cursors.WaitCursor

        DGListaDeFaltas.Clear()

        ' Columns 2 to 8 follow the order of the DescontoTempoServ values, and ActualizaLinhaFalta
        ' writes them back by these same indexes.
        For Each f As Falta In New FaltasLoader().LoadFrom
            DGListaDeFaltas.Rows.Add(New Object() {f.CodigoFalta, f.TipoFalta, f.DescontoTempoServ.Antig_30Mais, f.DescontoTempoServ.Antig_Total, f.DescontoTempoServ.Prog_30Mais,
                                                   f.DescontoTempoServ.Prog_Total, f.DescontoTempoServ.Conc_30Mais, f.DescontoTempoServ.Conc_Total, f.DescontoTempoServ.Apos_Total})
            DGListaDeFaltas.LastRow.Tag = f
        Next

        ' Rows.Count is used as a Boolean, so any non-zero count selects the second cell of the
        ' first row and gives the grid a CurrentRow.
        If DGListaDeFaltas.Rows.Count Then
            DGListaDeFaltas.CurrentCell = DGListaDeFaltas.Rows(0).Cells(1)
            DGListaDeFaltas.CurrentRow.Selected = True
        End If

        ' Definição de Autofit de linhas
        DGListaDeFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Wrapping plus AutoResizeRows lets rows with long descriptions grow taller instead of
        ' truncating text.
        DGListaDeFaltas.AutoResizeRows()


        Cursor = Cursors.Default
    End Sub

    Private Sub DGListaDeFaltas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaDeFaltas.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub

        ' Obtem o detalhe referente à linha selecionada
        Dim Falta As Falta = CType(DGListaDeFaltas.Rows(e.RowIndex).Tag, Falta)
        Dim InserirFalta As New JInserirFalta() With {.Detalhe = Falta}
        ' ActualizaLinhaFalta reads CurrentRow, not this RowIndex, so it refreshes whichever row
        ' is current when the dialog saves.
        AddHandler InserirFalta.GravouFalta, AddressOf ActualizaLinhaFalta

        InserirFalta.PopulateForm()
        InserirFalta.ShowDialog()
    End Sub

    Private Sub btNovoTipoDeFalta_Click(sender As Object, e As EventArgs) Handles btNovoTipoDeFalta.Click

        Dim InserirFalta As New JInserirFalta
        ' A new type has no grid row yet, so the whole list is reloaded rather than one row
        ' refreshed.
        AddHandler InserirFalta.GravouFalta, AddressOf FillDGListaDeFaltas

        InserirFalta.PopulateForm()
        InserirFalta.ShowDialog()
    End Sub

    Private Sub ActualizaLinhaFalta()
        Cursor = Cursors.WaitCursor

        Dim Lin As DataGridViewRow = DGListaDeFaltas.CurrentRow
        Dim F As Falta = CType(Lin.Tag, Falta)
        ' Both records are reread from the database so the row shows what the dialog saved; the
        ' discount record is found through its Fk_Falta column.
        Dim Fa As New DALPESSOAL.Falta(F.idFalta)
        Dim FD As New DALPESSOAL.FaltasDescontaTempoServico(DALPESSOAL.FaltasDescontaTempoServico.Columns.Fk_Falta, Fa.Pk_Falta)

        ' Only code and description are copied into the tagged Falta; its DescontoTempoServ keeps
        ' the values loaded by FillDGListaDeFaltas.
        F.CodigoFalta = Fa.Letra
        F.TipoFalta = Fa.Descr
        Lin.Cells.Item("dgtCodigoFalta").Value = Fa.Letra
        Lin.Cells.Item("dgtTipoFalta").Value = Fa.Descr
        Lin.Cells.Item(2).Value = FD.Antig30Mais
        Lin.Cells.Item(3).Value = FD.AntigTotal
        Lin.Cells.Item(4).Value = FD.Prog30Mais
        Lin.Cells.Item(5).Value = FD.ProgTotal
        Lin.Cells.Item(6).Value = FD.Conc30Mais
        Lin.Cells.Item(7).Value = FD.ConcTotal
        Lin.Cells.Item(8).Value = FD.AposentTotal
        Lin.Tag = F
        Lin.Update()

        Cursor = Cursors.Default
    End Sub

    Private Sub btApagarTipoDeFalta_Click(sender As Object, e As EventArgs) Handles btApagarTipoDeFalta.Click
        If DGListaDeFaltas.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Falta", "Não indicou a Falta que pretende apagar.")
            Exit Sub
        End If
        Dim F As Falta = CType(DGListaDeFaltas.CurrentRow.Tag, Falta)

        ' A codME above zero marks an official type, which cannot be deleted.
        If F.codME > 0 Then
            Utils.MostraMessageBox("Apagar Falta", "Não pode apagar esta Falta (falta oficial).")
            Exit Sub
        End If

        ' Só permite apagar se NÃO estiver a ser usada por Faltas de Funcionários
        Dim ff As New DALPESSOAL.FaltasFuncionario(DALPESSOAL.FaltasFuncionario.Columns.Id_Falta, F.idFalta)

        ' Loading by Id_Falta yields a non-new record only if some employee absence references
        ' this type.
        If Not ff.IsNew Then
            Utils.MostraMessageBox("Apagar Falta", "Não pode apagar esta Falta (falta em uso).")
            Exit Sub

        End If

        Dim YORN As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Falta", .ConteudoMensagem = "Apagar a Falta seleccionada?"}
        ' ApagaFalta runs only when the Yes button raises BotaoSimClicked.
        AddHandler YORN.BotaoSimClicked, AddressOf ApagaFalta

        YORN.ShowDialog()
    End Sub

    Private Sub ApagaFalta()
        Cursor = Cursors.WaitCursor

        Dim Lin As DataGridViewRow = DGListaDeFaltas.CurrentRow
        Dim F As Falta = CType(Lin.Tag, Falta)
        ' Discount rows are removed before the absence they point to, then the grid row is dropped
        ' without reloading.
        DALPESSOAL.FaltasDescontaTempoServico.Delete(DALPESSOAL.FaltasDescontaTempoServico.Columns.Fk_Falta, F.idFalta)

        DALPESSOAL.Falta.Delete(F.idFalta)

        DGListaDeFaltas.Rows.Remove(Lin)
        DGListaDeFaltas.Update()

        Cursor = Cursors.Default
    End Sub


    Private Sub DefineAcesso()
        ' This user type skips every restriction below.
        If UserHelper.TipoUtilizadorProgramaInovar Then Exit Sub

        ' Definir as permissoes da propria Grid
        Dim Acesso As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

        If Acesso.AcessoTotal Then Exit Sub

        btApagarTipoDeFalta.Visible = Acesso.PApagar
        btNovoTipoDeFalta.Visible = Acesso.PCriar

        ' Without edit permission the double-click handler is detached, so rows can no longer be
        ' opened for editing.
        If (Not Acesso.PEditar) Then RemoveHandler DGListaDeFaltas.CellDoubleClick, AddressOf DGListaDeFaltas_CellDoubleClick
    End Sub
End Class

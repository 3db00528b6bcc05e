' Maintains the grid of school positions for the current school year, where each row keeps its
' DTOCargosDocente in the row Tag for the later handlers. PopulateForm fills the grid and then
' applies the user's access profile. Double-click and the New button both open JEditarCargoEscola,
' whose GravouCargo event either reloads the whole grid or rewrites the current row. Deletion asks
' for confirmation, then calls the service and reloads.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Public Class TabCargosEscola
    Implements InovarServices.IConfigureAccess

    Dim sCargos As New CargosService

    ''' <summary>
    ''' Grupo and NomeDescritivo are the keys DefineAcesso uses to find this screen's entry in the
    ''' user's access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Tabelas"
        End Get
    End Property

    Sub PopulateForm()
        Cursor = Cursors.WaitCursor
        PreencheTabela()
        DefineAcesso()
        Cursor = Cursors.Default
    End Sub

    Private Sub PreencheTabela()
        Cursor = Cursors.WaitCursor
        DGTabelaCargos.Clear()

        ' The year comes from the first four characters of AnoLectivoTexto, so a text starting
        ' "2023" gives 2023; CInt throws if those characters are not numeric.
        Dim LCargos = sCargos.GetListaCargosSituacaoDocente(CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)), True)
        For Each itm In LCargos.OrderBy(Function(x) x._DescricaoEscola)
            ' Example: code 5 with situation "X" is shown as "(5) X".
            Dim StrCargoSituacao = "(" & itm.CodCargo & ") " & itm.CargoSituacao

            DGTabelaCargos.Rows.Add(New Object() {itm._DescricaoEscola, StrCargoSituacao})
            DGTabelaCargos.LastRow().Tag = itm
        Next

        Cursor = Cursors.Default
    End Sub

    Private Sub DGTabelaCargos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGTabelaCargos.CellDoubleClick
        ' Double-clicking the header gives RowIndex -1, which has no DTO behind it.
        If e.RowIndex < 0 Then Exit Sub
        Dim DtoCargo As DTOCargosDocente
        DtoCargo = DGTabelaCargos.Rows(e.RowIndex).Tag

        Dim JCargo As New JEditarCargoEscola
        AddHandler JCargo.GravouCargo, AddressOf ActualizaLinhaCargo
        JCargo.PopulateForm(DtoCargo)
        JCargo.ShowDialog()
    End Sub

    ''' <summary>
    ''' A new record reloads the whole grid so it appears in sorted order. An edit only rewrites the
    ''' current row.
    ''' </summary>
    Private Sub ActualizaLinhaCargo(NovoRegisto As Boolean, Dto As DTOCargosDocente)
        If NovoRegisto Then
            PreencheTabela()
        Else
            Cursor = Cursors.WaitCursor

            ' This relies on the edited row still being current, which holds because the dialog is
            ' opened with ShowDialog.
            Dim Linha = DGTabelaCargos.CurrentRow
            Dim StrCargoSituacao = "(" & Dto.CodCargo & ") " & Dto.CargoSituacao

            Linha.Cells(dgtDescricaoCargo.Name).Value = Dto._DescricaoEscola
            Linha.Cells(dgtCargoMISI.Name).Value = StrCargoSituacao
            Linha.Tag = Dto
            Linha.Update()

            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DefineAcesso()
        'Controle de Acesso
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            ' Only users who are not of the Inovar type are restricted. Their profile entry is
            ' matched by both the parent menu and the submenu name.
            Dim Acesso = UserHelper.LPerfis_Acesso_.Find(
                  Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If Not Acesso.AcessoTotal Then

                If Not Acesso.PEditar Then
                    ' Detaching the handler turns off editing by double-click for this form.
                    RemoveHandler DGTabelaCargos.CellDoubleClick, AddressOf DGTabelaCargos_CellDoubleClick
                End If

                If Not Acesso.PCriar Then
                    btNovo.Enabled = False
                End If

                If Not Acesso.PApagar Then
                    btApagar.Enabled = False
                End If
            End If
        End If
        'Controle de Acesso
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Dim JCargo As New JEditarCargoEscola
        AddHandler JCargo.GravouCargo, AddressOf ActualizaLinhaCargo
        ' A new position starts from a DTO whose first argument is 0.
        JCargo.PopulateForm(New DTOCargosDocente(0, "0", "N/A", "", True, False))
        JCargo.ShowDialog()
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        Dim DtoCargo As DTOCargosDocente
        If Not DGTabelaCargos.CurrentRow Is Nothing Then
            DtoCargo = DGTabelaCargos.CurrentRow.Tag

            ' Only manually created records can be deleted.
            If Not DtoCargo._RegistoManual Then
                MyMsg.W("Não pode apagar o registo (registo oficial)")
                Exit Sub
            End If

            Dim LCargos = sCargos.CheckJaExisteCargoAssociado(DtoCargo.PKCargoSitucaoPD)

            ' Any position still linked to teachers is blocked, and the returned entries are
            ' listed in the popup.
            If LCargos.Count > 0 Then
                Utils.OpenPopupErrosProgressBar("Não é possivel apagar o cargo porque existem docentes com o mesmo:" & vbNewLine & vbNewLine & String.Join(vbNewLine, LCargos), "DOCENTES COM O CARGO ASSOCIADO")
                Exit Sub
            End If

            MyMsg.YN("Apagar o cargo '" & DtoCargo._DescricaoEscola & "'?", AddressOf ApagaCargo)
        End If
    End Sub

    Private Sub ApagaCargo()
        Cursor = Cursors.WaitCursor

        ' The row is read again here rather than passed in, so deletion acts on whatever row is
        ' current when the user confirms.
        Dim DtoCargo As DTOCargosDocente = DGTabelaCargos.CurrentRow.Tag
        sCargos.DeleteCargoSituacaoDocente(DtoCargo.PKCargoSitucaoPD, UserHelper.LogUtilizadorIP)

        PreencheTabela()
        Cursor = Cursors.Default
    End Sub

End Class

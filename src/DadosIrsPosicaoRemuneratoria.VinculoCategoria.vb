' Fills the combo boxes of the remuneration position form from service lists and fixed tables,
' then reacts to vínculo and category choices by reloading the provision combos and the
' remuneration grid. Each combo is bound to the view of a two-column DataTable (ID, Descricao),
' and its selection is then cleared. CarregaComboVinculo must run before the category and MISI
' lookups, because they read cmbVinculo and _ListaVinculos. Both selection handlers do nothing
' while Inicio is set. Double-clicking a grid cell opens an index editor or a date editor, whose
' callbacks write the edited escalão back into the current row.
#Region " Imports "

Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs.DTOFatorGeracao
Imports InovarServices.Entidades.EntidadesHelper

#End Region

Partial Public Class DadosIrsPosicaoRemuneratoria
    Inherits UserControlWithAnoLectivo

#Region "Controlos"

#End Region

#Region "Propriedades"

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Loads the vínculos allowed for the current docente flag and school type, and keeps the DTOs
    ''' in _ListaVinculos. GetCodigoMISI_VinculoSelecionado searches that list by the combo's ID, so
    ''' the list and the combo have to be reloaded together.
    ''' </summary>
    Private Sub CarregaComboVinculo()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        Me._ListaVinculos = ServicoComboBox.DaListaVinculos(Me._ValorDocente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola).ToList
        For Each TX As InovarServices.DALDTOs.DTOVinculo In _ListaVinculos
            Dim Texto As String = TX.Vinculo
            ' Trim of a Nothing description gives an empty string, so a vínculo without a MISI
            ' description shows only its name; one with "A" as name and "B" as description shows
            ' "A (B)".
            If Trim(TX._DescricaoMISI) <> "" Then
                Texto = Texto & " (" & TX._DescricaoMISI & ")"
            End If

            dTable.Rows.Add(TX.PK_Vinculo, Texto)
            ' Committing each row leaves the rows Unchanged, so the bound view holds no pending
            ' edits.
            dTable.AcceptChanges()
        Next
        cmbVinculo.DataSource = dTable.DefaultView
        Me.cmbVinculo.DisplayMember = "Descricao"
        Me.cmbVinculo.ValueMember = "ID"
        cmbVinculo.SelectedItem = -1

    End Sub

    ''' <summary>
    ''' Gives the MISI code of the selected vínculo by matching SelectedValue against PK_Vinculo in
    ''' _ListaVinculos. It returns 0 when nothing is selected or when the ID is not in the list, for
    ''' example after the combo was rebound without reloading the list.
    ''' </summary>
    Private Function GetCodigoMISI_VinculoSelecionado() As Integer
        If Me.cmbVinculo.SelectedItem Is Nothing Then
            Return 0
        End If

        ' SelectedValue is an Object, and VB converts it to Integer here.
        Dim id As Integer = cmbVinculo.SelectedValue

        Dim dto As InovarServices.DALDTOs.DTOVinculo = Me._ListaVinculos.FirstOrDefault(Function(v) v.PK_Vinculo = id)

        Return If(dto IsNot Nothing, dto._CodigoMISI, 0)
    End Function

    ''' <summary>
    ''' Loads the professional categories filtered by docente flag, school type and the selected
    ''' vínculo. When no vínculo is selected, 0 is passed as the vínculo filter.
    ''' </summary>
    Private Sub CarregaComboCategoriasProf(ByVal Docente As Boolean)

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        ' The first row (ID 0, blank text) gives the user an entry that chooses no category.
        dTable.Rows.Add(0, " ")
        Dim IDVinculo As Integer = 0
        If Me.cmbVinculo.SelectedItem IsNot Nothing Then
            IDVinculo = Me.cmbVinculo.SelectedValue
        End If

        'filtrar as categorias com base no tipo de escola e no vínculo
        Dim lista As List(Of InovarServices.DALDTOs.DTOCategoriaProfissional) = ServicoComboBox.DaListaCategoriasProfissionais(Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola, IDVinculo, UserHelper.EscolaPortuguesaCaboVerde).ToList

        For Each TX As InovarServices.DALDTOs.DTOCategoriaProfissional In lista
            dTable.Rows.Add(TX.PK_Categoria, TX.Categoria)
            dTable.AcceptChanges()
        Next
        CmbCategoriaProfissional.DataSource = dTable.DefaultView
        Me.CmbCategoriaProfissional.DisplayMember = "Descricao"
        Me.CmbCategoriaProfissional.ValueMember = "ID"
        CmbCategoriaProfissional.SelectedItem = -1

    End Sub
    ''' <summary>
    ''' Each entry shows the group code in parentheses before its description, e.g. code 110 with
    ''' description "X" shows "(110) X", while the value stays PK_CodigoGrupo.
    ''' </summary>
    Private Sub CarregaComboCodigoGrupo()
        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        For Each TX As InovarServices.DALDTOs.DTOGrupoDocencia In ServicoComboBox.DaListaCodigosGrupo
            dTable.Rows.Add(TX.PK_CodigoGrupo, "(" & TX.CodGrupo & ") " & TX.DescricaoGrupo)
            dTable.AcceptChanges()
        Next
        CmbCodigoGrupo.DataSource = dTable.DefaultView
        Me.CmbCodigoGrupo.DisplayMember = "Descricao"
        Me.CmbCodigoGrupo.ValueMember = "ID"

        CmbCodigoGrupo.SelectedItem = -1

    End Sub

    ''' <summary>
    ''' A fixed two-entry list whose values 0 and 1 stand for Não and Sim.
    ''' </summary>
    Private Sub CarregaComboSubstituicaoTemporaria()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        dTable.Rows.Add(0, "Não")
        dTable.Rows.Add(1, "Sim")

        cmbSubstTemporaria.DataSource = dTable.DefaultView
        Me.cmbSubstTemporaria.DisplayMember = "Descricao"
        Me.cmbSubstTemporaria.ValueMember = "ID"

        cmbSubstTemporaria.SelectedItem = -1

    End Sub

    ''' <summary>
    ''' Binds the motives from SIOEService.MotivoAlteracaoEntidadeOrigem.GetAll and sets the
    ''' selection to Nothing, so no motive is chosen until the user picks one.
    ''' </summary>
    Private Sub CarregaComboMotivosAlteracaoEntidadeOrigem()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        For Each m As SIOEService.MotivoAlteracaoEntidadeOrigem In SIOEService.MotivoAlteracaoEntidadeOrigem.GetAll
            dTable.Rows.Add(m.Id, m.Descricao)
            dTable.AcceptChanges()
        Next

        cmbMotivoAlteracaoEntidadeOrigem.DataSource = dTable.DefaultView
        Me.cmbMotivoAlteracaoEntidadeOrigem.DisplayMember = "Descricao"
        Me.cmbMotivoAlteracaoEntidadeOrigem.ValueMember = "ID"

        cmbMotivoAlteracaoEntidadeOrigem.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Uses the same pattern as the other SIOE motive combo, with
    ''' SIOEService.MotivoEntradaEntidadeExercicioFuncoes as the source.
    ''' </summary>
    Private Sub CarregaComboMotivosEntradaEntidadeExercicioFuncoes()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        For Each m As SIOEService.MotivoEntradaEntidadeExercicioFuncoes In SIOEService.MotivoEntradaEntidadeExercicioFuncoes.GetAll
            dTable.Rows.Add(m.Id, m.Descricao)
            dTable.AcceptChanges()
        Next

        cmbMotivoEntradaEntidadeExercicioFuncoes.DataSource = dTable.DefaultView
        Me.cmbMotivoEntradaEntidadeExercicioFuncoes.DisplayMember = "Descricao"
        Me.cmbMotivoEntradaEntidadeExercicioFuncoes.ValueMember = "ID"

        cmbMotivoEntradaEntidadeExercicioFuncoes.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Uses the same pattern with SIOEService.TipoMudancaSituacao, leaving the combo with no
    ''' selection.
    ''' </summary>
    Private Sub CarregaComboTiposMudancaSituacao()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        For Each t As SIOEService.TipoMudancaSituacao In SIOEService.TipoMudancaSituacao.GetAll
            dTable.Rows.Add(t.Id, t.Descricao)
            dTable.AcceptChanges()
        Next

        cmbTipoMudancaSituacao.DataSource = dTable.DefaultView
        Me.cmbTipoMudancaSituacao.DisplayMember = "Descricao"
        Me.cmbTipoMudancaSituacao.ValueMember = "ID"

        cmbTipoMudancaSituacao.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Here the ID column is a String holding the university Codigo. The first row, with an empty
    ''' code and "--" as text, is selected at the end through SelectedValue "".
    ''' </summary>
    Private Sub CarregaComboUniversidades()

        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(String))
        dTable.Columns.Add("Descricao", GetType(String))
        dTable.AcceptChanges()

        dTable.Rows.Add("", "--")

        For Each TX As InovarServices.DALDTOs.DTOUniversidades In Me.ServicoComboBox.DaListaUniversidades
            dTable.Rows.Add(TX.Codigo, TX.Universidade)
            dTable.AcceptChanges()
        Next
        Me.cmbEstagioInstituicao.Tag = "-1000"
        cmbEstagioInstituicao.DataSource = dTable.DefaultView
        Me.cmbEstagioInstituicao.DisplayMember = "Descricao"
        Me.cmbEstagioInstituicao.ValueMember = "ID"

        cmbEstagioInstituicao.SelectedValue = ""

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Reacts to a category change. It reloads the provision combo that fits the docente flag and
    ''' school type, then rebuilds the remuneration grid when the category or vínculo uses escalões.
    ''' CategoriaNova tells the grid fill whether the category differs from the one saved for the
    ''' employee.
    ''' </summary>
    Private Sub cmbCategoriaProfissional_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategoriaProfissional.SelectedValueChanged

        Dim TemVencimentoPeloIndice As Boolean = True
        ' Nothing runs while Inicio is set or when no item is selected.
        If Not (Inicio Or CmbCategoriaProfissional.SelectedItem Is Nothing) Then
            Dim CategoriaNova As Boolean = False

            Try
                'Aqui discrimina se é do Quadro de infinito ou Quadro de Zona Pedagógico

                If CmbCategoriaProfissional.SelectedValue Is Nothing Then
                    Exit Sub
                End If
                Dim Categoria As String = CmbCategoriaProfissional.GetItemText(CmbCategoriaProfissional.SelectedItem)
                ToolTip1.SetToolTip(CmbCategoriaProfissional, Categoria)

                If _ValorDocente Then

                    ' TemVencimentoPeloIndice is always True at this point, so this only tests
                    ' whether VerificaDocentedoQZP returns True, which selects the QZP provisions.
                    If TemVencimentoPeloIndice = ServicoPessoal.VerificaDocentedoQZP(CmbCategoriaProfissional.SelectedValue) Then
                        '' aqui com true é Docente do QZP
                        Me.CarregaComboProvimentoQZP()
                    Else
                        CarregaComboProvimentoEscola()
                    End If

                    CheckEstagiario()
                ElseIf UserHelper.EscolaEscolaContinente Then
                    CarregaComboProvimentoDistritos()
                Else
                    CarregaComboProvimentoEscola()
                End If

                Dim IDCategoria As Integer = CmbCategoriaProfissional.SelectedValue
                ' The grid is filled for a non-docente in the _FkCategoriaTecEspecializados
                ' category, or for any vínculo the service treats as quadro for escalões. A new
                ' employee (_PK_Funcionario 0) always counts as a new category. An existing
                ' non-docente counts as new only when the ID differs from
                ' _DadosIRS.FK_CategoriaProfissional, and an existing docente stays False here.
                If (Not _ValorDocente AndAlso IDCategoria = _FkCategoriaTecEspecializados) OrElse Me.ServicoPessoal.VerificaPessoalDoQuadroPeloVinculo_ParaEscaloes(Me.cmbVinculo.SelectedValue, Me._ValorDocente) Then
                    If _PK_Funcionario = 0 Then
                        CategoriaNova = True
                    Else
                        ' aqui como ja existe o funcionario, vê se houve alteracao da categoria
                        If Not _ValorDocente AndAlso _DadosIRS.FK_CategoriaProfissional <> IDCategoria Then
                            CategoriaNova = True
                        End If
                    End If

                    FillDGPosicaoRemuneratoria(IDCategoria, CategoriaNova)
                End If

                ' Angola schools apply the category-change test to docentes as well. CategoriaNova
                ' keeps any True value set by the block above.
                If UserHelper.EscolaPortuguesaAngola Then
                    If _PK_Funcionario = 0 Then
                        CategoriaNova = True
                    Else
                        ' aqui como ja existe o funcionario, vê se houve alteracao da categoria
                        If _DadosIRS.FK_CategoriaProfissional <> IDCategoria Then
                            CategoriaNova = True
                        End If
                    End If
                    FillDGPosicaoRemuneratoria_Angola(IDCategoria, CategoriaNova)
                End If

            Catch ex As Exception
                ' Any failure is shown as a warning and ends the handler, so the combos and grid
                ' may be left partly updated.
                MyMsg.W(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reacts to a vínculo change. It toggles the contract date, escalão and next-progression
    ''' fields, and either rebuilds the escalão grid or switches to index-based salary display.
    ''' </summary>
    Private Sub cmbVinculo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbVinculo.SelectedValueChanged
        Dim CategoriaNova As Boolean

        If Not (Inicio Or cmbVinculo.SelectedItem Is Nothing) Then

            Dim IDVinculo As Integer = CInt(cmbVinculo.SelectedValue)

            ' Next-progression fields are hidden first and shown again only for docentes with
            ' vínculo 1 or 2 on the escalão path.
            lblDataProxProgressao.Visible = False
            txtDataProximaProgressao.Visible = False

            'se for CCI (IDVinculo=1), remover campos de Início/Término de contrato...
            If IDVinculo = 1 Then
                Me.lblInicioTermoContrato.Visible = False
                Me.txtDataInicioContrato.Visible = False
                Me.txtDataTermoContrato.Visible = False
            Else
                Me.lblInicioTermoContrato.Visible = True
                Me.txtDataInicioContrato.Visible = True
                Me.txtDataTermoContrato.Visible = True
            End If

            ' The categories are reloaded before the category is read below, so that read uses the
            ' reloaded list.
            If UserHelper.EscolaPortuguesaAngola Then
                ' deve filtrar as categorias pelo vínculo
                CarregaComboCategoriasProf(Me._ValorDocente)
            End If

            If Not CmbCategoriaProfissional.SelectedValue Is Nothing Then
                Dim IDCategoria As Integer = CmbCategoriaProfissional.SelectedValue
                ' This is the same escalão test as in the category handler, but it uses the new
                ' IDVinculo directly. GBPosicaoTransitoria is shown only to non-docentes.
                If (Not _ValorDocente AndAlso IDCategoria = _FkCategoriaTecEspecializados) OrElse Me.ServicoPessoal.VerificaPessoalDoQuadroPeloVinculo_ParaEscaloes(IDVinculo, Me._ValorDocente) Then
                    GBPosicaoTransitoria.Visible = Not Me._ValorDocente

                    If _PK_Funcionario = 0 Then
                        CategoriaNova = True
                    Else
                        ' aqui como ja existe o funcionario, vê se houve alteracao da categoria
                        If Not _ValorDocente AndAlso _DadosIRS.FK_CategoriaProfissional <> IDCategoria Then
                            CategoriaNova = True
                        End If

                    End If
                    FillDGPosicaoRemuneratoria(IDCategoria, CategoriaNova)

                    lblAnosEscalao.Visible = True
                    txtAnosPermanenciaEscalao.Visible = True
                    btRecalcularDiasEscalao.Visible = True

                    If _ValorDocente Then
                        If {1, 2}.Contains(IDVinculo) Then
                            lblDataProxProgressao.Visible = True
                            txtDataProximaProgressao.Visible = True
                        End If
                    End If

                Else
                    'Vinculo não é "Quadro" - mostrar indice
                    GBPosicaoTransitoria.Visible = False
                    ' Without escalões the grid is hidden, and the index and salary fields are
                    ' shown in its place.
                    DGTabelaRemuneratoria.Visible = False
                    lbIndice.Visible = True
                    txtIndice.Visible = True
                    txtVencimentoIndice.Visible = True
                    Me.VerificaSeTemVencimentoBasePeloIndice(True)

                    lblAnosEscalao.Visible = False
                    txtAnosPermanenciaEscalao.Visible = False
                    btRecalcularDiasEscalao.Visible = False
                End If

                ' Runs on both branches, but only when a category is selected.
                CheckMostraOpcaoDocContrAposent()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Header rows (RowIndex -1) and municipal portal users get no editing. Column 3 and the salary
    ''' column open the index editor, and column 5 opens the date editor. For docentes,
    ''' CheckBloqueioIGEFE_Escaloes returning True blocks both editors.
    ''' </summary>
    Private Sub DGTabelaRemuneratoria_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGTabelaRemuneratoria.CellDoubleClick
        If e.RowIndex <> -1 AndAlso Not UserHelper.PortalMunicipio Then
            'Aqui discrimina se é do Quadro de infinito ou Quadro de Zona Pedagógico
            If (e.ColumnIndex = 5) OrElse (e.ColumnIndex = 3) OrElse (e.ColumnIndex = dgtVencimento.Index) Then
                ' The row Tag holds the escalão DTO. The edit callbacks replace it after each
                ' save.
                Dim Escalao As InovarServices.DALDTOs.DTOEscaloesPessoal = DGTabelaRemuneratoria.CurrentRow.Tag
                If Not ((Me._ValorDocente) AndAlso (CheckBloqueioIGEFE_Escaloes(Escalao))) Then
                    If (e.ColumnIndex = 3) OrElse (e.ColumnIndex = dgtVencimento.Index) Then
                        frm_MudaIndice = New JEscaloes
                        Dim ID_Categoria As Integer
                        ' A new JEscaloes is created on each double-click, so its handler is
                        ' attached to that instance only.
                        AddHandler frm_MudaIndice.EscalaoEditado, AddressOf VerificaAlteracaoIndiceManual
                        frm_MudaIndice.Escaloes = Escalao
                        ' Docentes whose category is not _FkCategoriaDocenteNivel2 pass -10 to the
                        ' editor. All other cases pass _IdCategoriaProf, the category chosen.
                        _IdCategoriaProf = CInt(CmbCategoriaProfissional.SelectedValue)
                        ID_Categoria = If(Me._ValorDocente AndAlso Me._IdCategoriaProf <> _FkCategoriaDocenteNivel2, -10, _IdCategoriaProf)
                        frm_MudaIndice._ID_Categoria = ID_Categoria

                        frm_MudaIndice._Docente = Me._ValorDocente

                        Dim IDVinculo As Integer = 0
                        If cmbVinculo.SelectedItem IsNot Nothing Then
                            IDVinculo = CInt(cmbVinculo.SelectedValue)
                        End If

                        ' The second argument is True only for vínculos 3 and 4; with no vínculo
                        ' selected, 0 is passed, which gives False.
                        frm_MudaIndice.PopulateForm(CmbCategoriaProfissional.GetItemText(CmbCategoriaProfissional.SelectedItem), IDVinculo.IsIn(3, 4))
                        frm_MudaIndice.ShowDialog()

                    Else
                        If Not ((Not _ValorDocente) And (e.ColumnIndex = 2)) Then
                            ' The date editor is reached for column 5 and is attached to the same
                            ' row DTO.
                            Dim frm_MudaData As New JInsereData

                            AddHandler frm_MudaData.DataGuardada, AddressOf VerificaAlteracaoDataEscalao

                            frm_MudaData.Escaloes = Escalao

                            Dim _DataInicio As String = ""
                            ' "__-__-____" is the grid's text for a missing date. The editor
                            ' receives an empty string instead, and VerificaAlteracaoDataEscalao
                            ' turns an empty result back into the placeholder.
                            If Escalao.DataAlteracao <> "__-__-____" Then
                                _DataInicio = Escalao.DataAlteracao
                            End If


                            frm_MudaData._ValorData = _DataInicio
                            frm_MudaData._TextoMensagem = "Data de Alteração"
                            frm_MudaData.Populateform()
                            frm_MudaData.ShowDialog()
                        End If

                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Callback for the index editor's EscalaoEditado event. Only when GravouDados is True does it
    ''' copy escalão, years, index and salary into cells 1 to 4, the escalão key into cell 8, and
    ''' the DTO into the row Tag.
    ''' </summary>
    Private Sub VerificaAlteracaoIndiceManual(ByVal Escalao As InovarServices.DALDTOs.DTOEscaloesPessoal, ByVal GravouDados As Boolean, ByVal IDCategoria As Integer)

        If GravouDados Then
            DGTabelaRemuneratoria.CurrentRow.Cells(1).Value = Escalao.Escalao
            DGTabelaRemuneratoria.CurrentRow.Cells(2).Value = Escalao.Anos
            DGTabelaRemuneratoria.CurrentRow.Cells(3).Value = Escalao.Indice
            DGTabelaRemuneratoria.CurrentRow.Cells(4).Value = Escalao.Vencimento

            DGTabelaRemuneratoria.CurrentRow.Cells(8).Value = Escalao.FK_Escalao
            DGTabelaRemuneratoria.CurrentRow.Tag = Escalao
            ' Raises ColocaBotaoGravarVermelho so the container is told the grid now holds edited
            ' data.
            RaiseEvent ColocaBotaoGravarVermelho()
        End If
    End Sub

    ''' <summary>
    ''' Callback for the date editor's DataGuardada event. It always writes the date, using the
    ''' placeholder when the date is empty, together with the escalão key and the DTO, into the
    ''' current row.
    ''' </summary>
    Private Sub VerificaAlteracaoDataEscalao(ByVal Escalao As InovarServices.DALDTOs.DTOEscaloesPessoal)

        Dim DataAlteracao As String = "__-__-____"
        If Escalao.DataAlteracao <> "" Then
            DataAlteracao = Escalao.DataAlteracao
        End If
        DGTabelaRemuneratoria.CurrentRow.Cells(5).Value = DataAlteracao
        DGTabelaRemuneratoria.CurrentRow.Cells(8).Value = Escalao.FK_Escalao
        DGTabelaRemuneratoria.CurrentRow.Tag = Escalao
        RaiseEvent ColocaBotaoGravarVermelho()

    End Sub

#End Region

End Class

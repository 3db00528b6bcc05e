' Handles the events and data entry of a user control that lists a person's service-time records
' in DGTempoServico, with their absences in DGFaltas and a panel of recovery fields.
' SaveTempoServicoRecupercao reads that panel into the shared _TempoServicoRecuperacao object.
' Grid clicks and menu items open dialogs for a record, its absences or a date range. Those
' dialogs call back RefreshTempoServico or DesdobrouTSAcumulado to reload the grid. DefineAcesso
' fills confp, which the double-click handler later reads, so it has to run before any row is
' double-clicked.
Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal.SubSonicCustomQuerys
Imports InovarMais.Core.Extensions
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarMais.Core
Imports InovarServices


Partial Public Class TabTempoServico
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

#Region "Variaveis Gerais - Faltas"

    ''' <summary>
    ''' Parameterless handler signature, so the raiser passes only the signal and no data.
    ''' </summary>
    Public Delegate Sub ColocaBotaoGravarVermelhoEventHandler()

#End Region

#Region "Funções TempoServico"

    ''' <summary>
    ''' Parses every recovery field: non-numeric or empty text leaves 0, an unselected combo leaves
    ''' False, and a date that is blank, only the mask placeholder, not a date or rejected by
    ''' ValidaDatasCaixas leaves "". It writes into _TempoServicoRecuperacao and returns that same
    ''' instance rather than a new one, so any member not assigned here keeps whatever value it held
    ''' before.
    ''' </summary>
    Public Function SaveTempoServicoRecupercao() As DTOPessoalTempoServRecuperacao
        Dim NumDiasTrans As Integer = 0
        Dim NumDias1P As Integer = 0
        Dim NumDias2P As Integer = 0
        Dim NumDiasArt74 As Integer = 0
        Dim CalculoCongelamento2P As Integer = 0
        Dim CalculoCongelamento1P As Integer = 0
        Dim BeneficiaDL74 As Boolean = False
        Dim FormacaoB18002577F As Boolean = False
        Dim CumpreModuloArt37ECD As Boolean = False
        Dim DiasRemanConcReposicao As Integer = 0
        Dim DiasEmListaProg57Esc As Integer = 0
        Dim DiasNaoUtilDescong As Integer = 0

        Dim TSProg1TData As String = ""
        Dim TSProg1TDias As Integer = 0

        Dim TSProg2TData As String = ""
        Dim TSProg2TDias As Integer = 0

        Dim TSProg3TData As String = ""
        Dim TSProg3TDias As Integer = 0

        Dim TSProg4TData As String = ""
        Dim TSProg4TDias As Integer = 0

        ' IsNumeric accepts decimals and CInt rounds them to the nearest even integer, so "12.5"
        ' becomes 12 and "13.5" becomes 14. Text beyond the Integer range passes IsNumeric but
        ' makes CInt throw.
        If IsNumeric(txtTS_Calculo1.Text) Then
            CalculoCongelamento1P = CInt(txtTS_Calculo1.Text)
        End If

        If IsNumeric(txtTS_Calculo2.Text) Then
            CalculoCongelamento2P = CInt(txtTS_Calculo2.Text)
        End If

        If IsNumeric(txtP1.Text) Then NumDias1P = CInt(txtP1.Text)

        If IsNumeric(txtP2.Text) Then NumDias2P = CInt(txtP2.Text)

        If IsNumeric(txtTrans.Text) Then NumDiasTrans = CInt(txtTrans.Text)

        If IsNumeric(txtArt74.Text) Then NumDiasArt74 = CInt(txtArt74.Text)

        ' SelectedValue is converted with CType, so any nonzero numeric value gives True.
        If CmbTS_Beneficia.SelectedItem IsNot Nothing Then
            BeneficiaDL74 = CType(CmbTS_Beneficia.SelectedValue, Boolean)
        End If

        If CmbTS_Formacao.SelectedItem IsNot Nothing Then
            FormacaoB18002577F = CType(CmbTS_Formacao.SelectedValue, Boolean)
        End If

        If CmbTS_Modulo.SelectedItem IsNot Nothing Then
            CumpreModuloArt37ECD = CType(CmbTS_Modulo.SelectedValue, Boolean)
        End If

        If IsNumeric(txtTS_DiasRemanescentes.Text) Then DiasRemanConcReposicao = CInt(txtTS_DiasRemanescentes.Text)

        If IsNumeric(txtTS_ListaProgressao.Text) Then DiasEmListaProg57Esc = CInt(txtTS_ListaProgressao.Text)

        If IsNumeric(txtTS_Descongel.Text) Then DiasNaoUtilDescong = CInt(txtTS_Descongel.Text)

        'DataB18002577F
        Dim DataB18002577F As String = ""
        ' The date is kept only while the box is visible and Formacao is True.
        ' CmbTS_Formacao_SelectedValueChanged shows the box only for value 1, so text left in a
        ' hidden box is saved as "".
        If txtDataB18002577F.Visible Then
            If FormacaoB18002577F = True Then
                ' "  -  -    " and "  -  -" are what the masked box shows when nothing was typed,
                ' so they count as empty just like blank text.
                If Not (Trim(txtDataB18002577F.Text) = "" Or txtDataB18002577F.Text = "  -  -    " Or txtDataB18002577F.Text = "  -  -") Then
                    If txtDataB18002577F.Text.IsDate Then
                        If Utils.ValidaDatasCaixas("Data de dispensa", txtDataB18002577F, False) Then
                            DataB18002577F = txtDataB18002577F.Text
                        End If
                    End If
                End If

            End If
        End If


        ' The four progression rows follow the same pattern. Each row's date and day count are
        ' read independently, so the days are still saved when that row's date is rejected.
        If Not (Trim(txtTSProg1TData.Text) = "" Or txtTSProg1TData.Text = "  -  -    " Or txtTSProg1TData.Text = "  -  -") Then
            If txtTSProg1TData.Text.IsDate Then
                If Utils.ValidaDatasCaixas("Data", txtTSProg1TData, False) Then
                    TSProg1TData = txtTSProg1TData.Text
                End If
            End If
        End If
        If IsNumeric(txtTSProg1TDias.Text) Then TSProg1TDias = CInt(txtTSProg1TDias.Text)

        If Not (Trim(txtTSProg2TData.Text) = "" Or txtTSProg2TData.Text = "  -  -    " Or txtTSProg2TData.Text = "  -  -") Then
            If txtTSProg2TData.Text.IsDate Then
                If Utils.ValidaDatasCaixas("Data", txtTSProg2TData, False) Then
                    TSProg2TData = txtTSProg2TData.Text
                End If
            End If
        End If
        If IsNumeric(txtTSProg2TDias.Text) Then TSProg2TDias = CInt(txtTSProg2TDias.Text)

        If Not (Trim(txtTSProg3TData.Text) = "" Or txtTSProg3TData.Text = "  -  -    " Or txtTSProg3TData.Text = "  -  -") Then
            If txtTSProg3TData.Text.IsDate Then
                If Utils.ValidaDatasCaixas("Data", txtTSProg3TData, False) Then
                    TSProg3TData = txtTSProg3TData.Text
                End If
            End If
        End If
        If IsNumeric(txtTSProg3TDias.Text) Then TSProg3TDias = CInt(txtTSProg3TDias.Text)

        If Not (Trim(txtTSProg4TData.Text) = "" Or txtTSProg4TData.Text = "  -  -    " Or txtTSProg4TData.Text = "  -  -") Then
            If txtTSProg4TData.Text.IsDate Then
                If Utils.ValidaDatasCaixas("Data", txtTSProg4TData, False) Then
                    TSProg4TData = txtTSProg4TData.Text
                End If
            End If
        End If
        If IsNumeric(txtTSProg4TDias.Text) Then TSProg4TDias = CInt(txtTSProg4TDias.Text)

        _TempoServicoRecuperacao._NumDias1P = NumDias1P
        _TempoServicoRecuperacao._NumDias2P = NumDias2P

        _TempoServicoRecuperacao._NumDiasTrans = NumDiasTrans
        _TempoServicoRecuperacao._NumDiasArt74 = NumDiasArt74
        _TempoServicoRecuperacao._CalculoCongelamento1P = CalculoCongelamento1P

        _TempoServicoRecuperacao._CalculoCongelamento2P = CalculoCongelamento2P

        _TempoServicoRecuperacao._BeneficiaDL74 = BeneficiaDL74
        _TempoServicoRecuperacao._FormacaoB18002577F = FormacaoB18002577F
        _TempoServicoRecuperacao._CumpreModuloArt37ECD = CumpreModuloArt37ECD

        _TempoServicoRecuperacao._DiasRemanConcReposicao = DiasRemanConcReposicao
        _TempoServicoRecuperacao._DiasEmListaProg57Esc = DiasEmListaProg57Esc
        _TempoServicoRecuperacao._DiasNaoUtilDescong = DiasNaoUtilDescong

        _TempoServicoRecuperacao._DataB18002577F = DataB18002577F

        _TempoServicoRecuperacao._TSProg1TData = TSProg1TData
        ' The index texts are copied exactly as typed, without any numeric or format check.
        _TempoServicoRecuperacao._TSProg1TIndice = txtTSProg1TIndice.Text
        _TempoServicoRecuperacao._TSProg1TDias = TSProg1TDias

        _TempoServicoRecuperacao._TSProg2TData = TSProg2TData
        _TempoServicoRecuperacao._TSProg2TIndice = txtTSProg2TIndice.Text
        _TempoServicoRecuperacao._TSProg2TDias = TSProg2TDias

        _TempoServicoRecuperacao._TSProg3TData = TSProg3TData
        _TempoServicoRecuperacao._TSProg3TIndice = txtTSProg3TIndice.Text
        _TempoServicoRecuperacao._TSProg3TDias = TSProg3TDias

        _TempoServicoRecuperacao._TSProg4TData = TSProg4TData
        _TempoServicoRecuperacao._TSProg4TIndice = txtTSProg4TIndice.Text
        _TempoServicoRecuperacao._TSProg4TDias = TSProg4TDias

        Return _TempoServicoRecuperacao
    End Function

    ''' <summary>
    ''' The header row reports RowIndex -1 and is skipped, so RefrescaSubValores only ever receives
    ''' a data row index.
    ''' </summary>
    Private Sub DGTempoServico_CellClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGTempoServico.CellClick
        If e.RowIndex <> -1 Then
            RefrescaSubValores(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor for an existing record. Both handlers are attached before ShowDialog, so a
    ''' save refreshes the grid and a split of an accumulated record reloads it and rechecks the
    ''' freeze calculation.
    ''' </summary>
    Private Sub DGTempoServico_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGTempoServico.CellDoubleClick

        If e.RowIndex >= 0 Then
            Dim j As New JTempoServico
            ' The row's Tag must hold a DTOPessoalTempoServico; any other object type makes CType
            ' throw.
            Dim CurrTempo = CType(DGTempoServico.Rows(e.RowIndex).Tag, DTOPessoalTempoServico)

            j.NovoRegisto = False
            j._FK_Funcionario = PK_Pessoal
            j.Tempo = CurrTempo
            j.Docente = _Docente

            j.PopulateForm(confp.SoLeitura)

            AddHandler j.TempoServicoGuardado, AddressOf RefreshTempoServico
            AddHandler j.DesdobrouTempoServicoAcumulado, AddressOf DesdobrouTSAcumulado
            j.ShowDialog()
            ' The delete button follows delete permission and the new button follows create
            ' permission. The save, recalculate, save-absence and accumulated buttons need at
            ' least one of create, edit or delete.
            j.btApagarFalta.Visible = confp.PApagar
            j.btNovaFalta.Enabled = confp.PCriar
            j.CmdGravar.Visible = confp.PCriar OrElse confp.PEditar OrElse confp.PApagar
            j.cmdRecalcular.Visible = confp.PCriar OrElse confp.PEditar OrElse confp.PApagar
            j.btGravarFalta.Enabled = confp.PCriar OrElse confp.PEditar OrElse confp.PApagar
            j.btAcumulado.Enabled = confp.PCriar OrElse confp.PEditar OrElse confp.PApagar
        End If
    End Sub
    ''' <summary>
    ''' Shared callback for the edit dialog and the accumulated-time dialog. It reloads the grid
    ''' first and then runs CheckRecalculaCongelamentoProgressao.
    ''' </summary>
    Private Sub DesdobrouTSAcumulado()
        FillDGTempoServico(PK_Pessoal)
        CheckRecalculaCongelamentoProgressao(-9999)
    End Sub

#End Region

    Public Sub SetEnabledTo(ByVal state As Boolean)
        RecurseDisable(Me, state)
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, handling a control's children before its own type check. Only
    ''' text boxes, buttons and combo boxes change state, so grids, labels and containers keep their
    ''' current Enabled value.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Gizmox.WebGUI.Forms.Control, ByVal state As Boolean)
        For Each ctrl As Gizmox.WebGUI.Forms.Control In container.Controls
            If ctrl.HasChildren Then RecurseDisable(ctrl, state)

            If TypeOf ctrl Is Gizmox.WebGUI.Forms.TextBox Then
                ctrl.Enabled = state
            End If

            If TypeOf ctrl Is Gizmox.WebGUI.Forms.Button Then
                ctrl.Enabled = state
            End If

            If TypeOf ctrl Is Gizmox.WebGUI.Forms.ComboBox Then
                ctrl.Enabled = state
            End If
        Next
    End Sub
    ''' <summary>
    ''' The absence list belongs to the service record selected in DGTempoServico, so its key comes
    ''' from CurrentRow rather than from the clicked absence row.
    ''' </summary>
    Private Sub DGFaltas_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFaltas.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim FJan As New JFaltasDescontouTempoServico
        ' DGTempoServico must have a current row whose Tag holds a DTOPessoalTempoServico.
        Dim CurrTempo = CType(DGTempoServico.CurrentRow.Tag, DTOPessoalTempoServico)
        Dim CurrFalta = CType(DGFaltas.Rows(e.RowIndex).Tag, DTOPessoalTempoServFaltas)

        FJan._FK_Funcionario = PK_Pessoal
        FJan.Docente = _Docente
        FJan._PK_PessoalTempoServico = CurrTempo.PK_PessoalTempoServico

        FJan._PK_PessoalTempoServicoFaltas = CurrFalta.PK_PessoalTempoServFaltas
        FJan.PopulateForm()
        FJan.ShowDialog()
    End Sub

    ''' <summary>
    ''' The two special user kinds get a fixed configuracaodeAcesso built in code. Everyone else
    ''' gets the profile whose parent menu equals Grupo and whose submenu equals NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.PortalMunicipio Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
            Exit Sub
        End If
        confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        ' With full access, the add and remove buttons keep their designer visibility. Otherwise
        ' the add button follows create permission and the remove button follows delete
        ' permission.
        If confp.AcessoTotal = False Then
            Me.CmdAdicionarTempoServico.Visible = confp.PCriar
            Me.CmdRemoverTempoServico.Visible = confp.PApagar
        End If

    End Sub

    ''' <summary>
    ''' A new record has no selected row, so the links grid, the absences grid and the holiday
    ''' labels are cleared first. This keeps values from the last clicked record from showing.
    ''' </summary>
    Private Sub AbreJanelaNormal()
        Me.DGVinculos.Clear()
        Me.DGFaltas.Clear()
        Me.lblFeriasAcumuladas.Text = ""
        Me.lblFeriasConcedidas.Text = ""
        Me.lblFeriasFaltas.Text = ""
        Me.lblFeriasGozadas.Text = ""
        Dim FJan As New JTempoServico
        AddHandler FJan.TempoServicoGuardado, AddressOf RefreshTempoServico
        FJan.NovoRegisto = True
        FJan._FK_Funcionario = Me.PK_Pessoal
        ' Passes the current record lines into the dialog, and PopulateForm(False) opens it
        ' editable. Only the saved event is wired here, not the split-accumulated one.
        FJan.listaTemposServico = LinhasTempoServico
        FJan.Docente = Me._Docente
        FJan.PopulateForm(False)
        FJan.ShowDialog()
    End Sub

#Region "TEMPO SERVICO ACUMULADO"

    Private Sub mnItemRegistoNormal_Click(sender As System.Object, e As System.EventArgs) Handles mnItemRegistoNormal.Click
        AbreJanelaNormal()
    End Sub

    ''' <summary>
    ''' Reuses the date-range picker with its print button restyled as OK. Its PodeImprimir event
    ''' hands the chosen start and end dates to CriaRegistoAcumulado.
    ''' </summary>
    Private Sub mnItemEntreDatas_Click(sender As System.Object, e As System.EventArgs) Handles mnItemEntreDatas.Click
        Dim j As New EscolherEntreDatas
        j.BtImprimir.CustomTemplate = "BtOk_Style"
        j.Text = "SELECIONAR INTERVALO DE DATAS"
        AddHandler j.PodeImprimir, AddressOf CriaRegistoAcumulado
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds a blank record with key 0 that spans the chosen dates, converted to text by
    ''' Dates.To_ddmmyyyy_ZeroPadded. It carries the current _FKVinculo and _FKCategoriaProfRB and
    ''' an empty absence list. The dialog's GravouDados event then reloads the grid through
    ''' DesdobrouTSAcumulado.
    ''' </summary>
    Private Sub CriaRegistoAcumulado(ByVal DiaInicio As Date, ByVal DiaFim As Date)
        Dim tsac As New DTOPessoalTempoServico(0, -1, "", "", Dates.To_ddmmyyyy_ZeroPadded(DiaInicio), Dates.To_ddmmyyyy_ZeroPadded(DiaFim), 0, 0, 0, 0, 0, "", 0, 0, True, _FKVinculo, "", "", "", 0, "", "", 0.0, 0.0, 0.0, 0, 0, "", New List(Of DTOPessoalTempoServFaltas), 0, 0, 0, 0.0, False, False, False, False, "", _FKCategoriaProfRB)

        Dim j As New JTempoAcumulado With {.Text = "TEMPO DE SERVIÇO ACUMULADO"}

        AddHandler j.GravouDados, AddressOf DesdobrouTSAcumulado
        j.PopulateForm(PK_Pessoal, tsac)
        j.ShowDialog()
    End Sub


#End Region

    ''' <summary>
    ''' txtTrans is the sum of the remaining-days, thaw and progression-list boxes, each counting as
    ''' 0 when not numeric. For example, 10, blank and 25 give "35".
    ''' </summary>
    Private Sub CalculaTSTrans()
        Dim Var2009 As Integer = 0
        Dim Var2011 As Integer = 0
        Dim Total As Integer = 0
        If IsNumeric(txtTS_DiasRemanescentes.Text) Then Var2009 = CInt(txtTS_DiasRemanescentes.Text)
        If IsNumeric(txtTS_Descongel.Text) Then Var2011 = CInt(txtTS_Descongel.Text)
        If IsNumeric(txtTS_ListaProgressao.Text) Then Total = CInt(txtTS_ListaProgressao.Text)
        Me.txtTrans.Text = CStr(Var2009 + Var2011 + Total)
    End Sub

    ''' <summary>
    ''' Recomputing on Enter and on leaving any of the three source boxes keeps txtTrans in step. As
    ''' a result, a value typed directly into txtTrans is overwritten the next time one of those
    ''' boxes is left.
    ''' </summary>
    Private Sub txtTS_DiasRemanescentes_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTS_Descongel.EnterKeyDown, txtTS_ListaProgressao.EnterKeyDown, txtTS_DiasRemanescentes.EnterKeyDown
        CalculaTSTrans()
    End Sub

    Private Sub txtTS_DiasRemanescentes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTS_Descongel.LostFocus, txtTS_ListaProgressao.LostFocus, txtTS_DiasRemanescentes.LostFocus
        CalculaTSTrans()
    End Sub

    Private Sub CmbTS_Formacao_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles CmbTS_Formacao.SelectedValueChanged
        ' _Inicio blocks this while the form is loading. With no selected item, the date box keeps
        ' its current visibility; otherwise only value 1 shows it and any other value hides it.
        If _Inicio = False Then
            If Not CmbTS_Formacao.SelectedItem Is Nothing Then
                Dim Visible As Boolean = False
                If CInt(CmbTS_Formacao.SelectedValue) = 1 Then Visible = True
                lbDataB18002577F.Visible = Visible
                txtDataB18002577F.Visible = Visible
            End If

        End If
    End Sub
#Region "IGEFE"

    ''' <summary>
    ''' Only ever disables: a control that is already disabled stays disabled, and an enabled one
    ''' takes _RegistoEditado. Nothing changes when _dtoIGEFE is Nothing. A later SetEnabledTo(True)
    ''' would re-enable the text boxes and combos.
    ''' </summary>
    Public Sub CheckBloqueioIGEFE()
        If _dtoIGEFE IsNot Nothing Then
            If txtP1.Enabled Then
                txtP1.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtP2.Enabled Then
                txtP2.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtTrans.Enabled Then
                txtTrans.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtArt74.Enabled Then
                txtArt74.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If CmbTS_Beneficia.Enabled Then
                CmbTS_Beneficia.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If CmbTS_Formacao.Enabled Then
                CmbTS_Formacao.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If CmbTS_Modulo.Enabled Then
                CmbTS_Modulo.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtTS_DiasRemanescentes.Enabled Then
                txtTS_DiasRemanescentes.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtTS_Descongel.Enabled Then
                txtTS_Descongel.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtTS_ListaProgressao.Enabled Then
                txtTS_ListaProgressao.Enabled = _dtoIGEFE._RegistoEditado
            End If

            If txtDataB18002577F.Enabled Then
                txtDataB18002577F.Enabled = _dtoIGEFE._RegistoEditado
            End If


        End If
    End Sub
    ''' <summary>
    ''' The details dialog takes a list, so the single validation object is wrapped in a one-item
    ''' list. The button does nothing while no validation object is loaded.
    ''' </summary>
    Private Sub btPortalIGEFE_Click(sender As Object, e As EventArgs) Handles btPortalIGEFE.Click
        If _DtoValidadaoDocentesIGEFE IsNot Nothing Then
            Dim j As New JIGEFEValidPessoalDetails
            j.PopulateForm({_DtoValidadaoDocentesIGEFE}.ToList())
            j.ShowDialog()
        End If
    End Sub

#End Region

End Class

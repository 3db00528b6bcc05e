' Lets the user choose a year, a month, an optional FF code and a set of staff rows, then hands
' the ticked rows and print options to whoever handles PodeImprimir. PopulateForm is the entry
' point: it fills the year, month, FF and print-group combos from the services and draws the grid
' from LVenc, where each grid row carries its DTO in Tag. The Inicio flag and each combo's Tag
' (the last value handled) stop programmatic selection changes from triggering reloads. Print
' groups are stored lists of FK_Pessoal strings; choosing one ticks the matching rows, and saving
' or deleting one refills the group combo.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_

Public Class EscolherFuncionariosVenc
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' L maps each ticked staff member (FK_Pessoal) to whether its Nome_Vinculo is "S". FF is 0 when no funding
    ''' source is chosen or "&lt;Todas&gt;" is chosen.
    ''' </summary>
    Public Event PodeImprimir(ByVal L As System.Collections.Generic.Dictionary(Of Integer, Boolean), ByVal FF As Integer, ByVal Ano As Integer, ByVal Mes As Integer,
                              ByVal SFNSeparado As Boolean, ByVal ReciboDetalhado As Boolean, ByVal ImprimirComFF As Boolean)

    Private ServicoPessoal As New PessoalService
    Private sUtilVenc As New UtilVencimentosService
    Private sTab As New InovarServices.Pessoal.TabelasGeraisService

    ''' <summary>
    ''' Rows returned by the service for the chosen year and month; the filter handlers redraw from
    ''' this list without calling the service again.
    ''' </summary>
    Private LVenc As New List(Of DALDTOs.DTOVencimentosDadosFunc)
    ''' <summary>
    ''' Group PK to the FK_Pessoal values of its members, stored as strings. Rebuilt each time
    ''' the group combo is refilled.
    ''' </summary>
    Private _ListaGrupos As New Dictionary(Of Int32, List(Of String))

    ''' <summary>
    ''' True while PopulateForm or a combo refill runs; the year, month, FF and check-box handlers
    ''' return at once while it is set, so selections made in code don't cascade into reloads.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _idFuncionario As Int32

    ''' <summary>
    ''' Staff member whose row is pre-ticked and selected when the grid is drawn.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property idFuncionario As Int32
        Get
            Return Me._idFuncionario
        End Get
        Set(value As Int32)
            Me._idFuncionario = value
        End Set
    End Property

    ''' <summary>
    ''' Both columns hold the same year. The selection is left empty and Tag reset, so the first
    ''' real choice is seen as a change.
    ''' </summary>
    Private Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim DTAno As New DataTable
        DTAno.Columns.Add("ID", GetType(Integer))
        DTAno.Columns.Add("Valor", GetType(String))

        Dim L As List(Of Integer) = sUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i As Integer = 0 To L.Count - 1
            DTAno.Rows.Add(L(i), L(i))
        Next

        DTAno.AcceptChanges()
        Gui.FillCombo(cmbAno, DTAno, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    Private Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim DTMes As New DataTable
        DTMes.Columns.Add("ID", GetType(Integer))
        DTMes.Columns.Add("Valor", GetType(String))

        Dim L As Dictionary(Of Integer, String) = sUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)

        DTMes.Rows.Add(0, "<Todos>")

        For Each k As Integer In L.Keys
            DTMes.Rows.Add(k, L.Item(k))
        Next

        DTMes.AcceptChanges()
        Gui.FillCombo(cmbMes, DTMes, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    ''' <summary>
    ''' Each group's member list is kept in _ListaGrupos under its PK. Clearing the dictionary first
    ''' lets Add succeed when the combo is refilled.
    ''' </summary>
    Private Sub PreencheComboGrupoImpressao()
        cmbGrupoImpressao.DataSource = Nothing
        cmbGrupoImpressao.Items.Clear()
        _ListaGrupos.Clear()

        Dim DTGrupo As New DataTable
        DTGrupo.Columns.Add("ID", GetType(Integer))
        DTGrupo.Columns.Add("Valor", GetType(String))

        For Each g As DALDTOsPESSOAL.DTOGrupoImpressao In sTab.GetGrupoImpressao("PE30")
            _ListaGrupos.Add(g._PKGrupoImpressao, g._RegistosList)
            DTGrupo.Rows.Add(g._PKGrupoImpressao, g._NomeGrupo)
        Next

        DTGrupo.AcceptChanges()
        Gui.FillCombo(cmbGrupoImpressao, DTGrupo, "Valor", "ID")
        cmbGrupoImpressao.SelectedItem = Nothing
        cmbGrupoImpressao.Tag = -1000
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from LVenc, applying the user-type rule, the chkPD/chkPND filter and the
    ''' FF filter in that order. Only idFuncionario's row starts ticked, so earlier ticks are lost
    ''' on every redraw.
    ''' </summary>
    Private Sub PreencheFuncionarios()
        UiExtensions.Clear(Me.DGListaProfessores)

        For Each item As DALDTOs.DTOVencimentosDadosFunc In LVenc
            Dim PodeAdicionar As Boolean

            ' Only the first true case runs: the first is for the other users who are neither
            ' administrator nor Inovar, the second keeps teachers and non-teaching staff to their own rows.
            Select Case True
                Case (Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaInovar) AndAlso
                     Not (UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente)
                    ' With process management off, these users see every row. With it on, a row is
                    ' shown if the Venc option is on and its FK_Vinculo is the user's own
                    ' PKPessoal. Otherwise it is shown only if the user is the configured
                    ' responsible, in which case every row is shown.
                    If UserHelper.EscolaUsaGestaoProcessos Then
                        If (UserHelper.EscolaUsaGestaoProcessosVenc AndAlso item.FK_Vinculo = UserHelper.TipoIDUtilizadorProgramaPKPessoal) OrElse
                            (Not UserHelper.EscolaUsaGestaoProcessosVenc AndAlso UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal) Then
                        Else
                            Continue For
                        End If
                    End If

                Case (UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) AndAlso
                     item.FK_Vinculo <> UserHelper.TipoIDUtilizadorProgramaPKPessoal
                    Continue For
            End Select

            ' The click handlers keep at most one of these boxes checked; with neither checked,
            ' every Nome_Vinculo passes. Trim lets a padded value such as "S " match "S".
            If chkPD.Checked AndAlso Trim(item.Nome_Vinculo) <> "S" Then Continue For
            If chkPND.Checked AndAlso Trim(item.Nome_Vinculo) <> "N" Then Continue For

            ' A selected value of 0 ("<Todas>") applies no FF filter. Otherwise the first case
            ' whose code equals the selection decides which row field must hold that code. A
            ' nonzero value matching no case filters nothing. The third case matches only a
            ' selected value of 242.
            If CInt(cmbFF.SelectedValue) <> 0 Then
                Select Case True
                    Case CInt(cmbFF.SelectedValue) = FFService.GetFF_111(CInt(cmbAno.SelectedValue), "")
                        If item.Horario_FF111 <> FFService.GetFF_111(CInt(cmbAno.SelectedValue), "") Then Continue For
                    Case CInt(cmbFF.SelectedValue) = FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "")
                        If item.Horario_FF123 <> FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "") Then Continue For
                    Case (CInt(cmbFF.SelectedValue) = 242)
                        If item.Horario_FF242 <> 242 Then Continue For
                End Select
            End If

            ' Column 3 is the print tick.
            PodeAdicionar = (item.FK_Pessoal = idFuncionario)

            Me.DGListaProfessores.Rows.Add(item.Indice_Vencimento, item.Nome_Pessoal, item.Nome_Vinculo, PodeAdicionar)
            ' Every row must carry its DTO here, because printing, group application and
            ' GetRegistosImprimir cast Tag back to read FK_Pessoal.
            Me.DGListaProfessores.LastRow.Tag = item
        Next

        ' Selects the first row belonging to idFuncionario and returns. Only when no such row
        ' exists is the group combo cleared and its Tag reset, so the same group can be applied
        ' again.
        If Me.DGListaProfessores.Rows.Count <> 0 Then
            For Each drv As DataGridViewRow In Me.DGListaProfessores.Rows
                If CType(drv.Tag, DALDTOs.DTOVencimentosDadosFunc).FK_Pessoal = idFuncionario Then
                    Me.DGListaProfessores.MoveRowAndSelect(drv.Index, 0)
                    Exit Sub
                End If
            Next
        End If

        Me.cmbGrupoImpressao.SelectedItem = Nothing
        Me.cmbGrupoImpressao.Tag = -1000
    End Sub
    ''' <summary>
    ''' Offers "&lt;Todas&gt;" (0) plus the three codes computed for the given year and month, and
    ''' preselects 0. Setting SelectedValue raises SelectedValueChanged, so callers set Inicio
    ''' first.
    ''' </summary>
    Public Sub PreencheComboFF(ByVal Ano As Integer, ByVal Mes As Integer)
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim DTFF As New DataTable
        DTFF.Columns.Add("ID", GetType(Integer))
        DTFF.Columns.Add("Valor", GetType(String))

        DTFF.Rows.Add(0, "<Todas>")
        DTFF.Rows.Add(FFService.GetFF_111(Ano, ""), CStr(FFService.GetFF_111(Ano, "")))
        DTFF.Rows.Add(FFService.GetFF_123(Ano, Mes, ""), CStr(FFService.GetFF_123(Ano, Mes, "")))
        DTFF.Rows.Add(UtilVencimentosService.GetFF242(Ano), CStr(UtilVencimentosService.GetFF242(Ano)))
        DTFF.AcceptChanges()
        Gui.FillCombo(cmbFF, DTFF, "Valor", "ID")
        cmbFF.SelectedValue = 0
        cmbFF.Tag = -1000
    End Sub

    ''' <summary>
    ''' Replaces the cached rows for the new year and month, then redraws with the current filters.
    ''' </summary>
    Private Sub PreencheListaFuncionarios(ByVal Ano As Integer, ByVal Mes As Integer)
        LVenc = ServicoPessoal.GetListaVencimentosPessoal(UserHelper.IDDaEscola, Ano, Mes)
        PreencheFuncionarios()
    End Sub

    ''' <summary>
    ''' Inicio stays true throughout, so every selection set here is silent. The first grid draw
    ''' runs before cmbFF is filled, when its value converts to 0 and no FF filter applies. The grid
    ''' is then drawn again once cmbFF holds 0.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        ' For teachers and non-teaching staff the group combo is never filled, so _ListaGrupos
        ' stays empty and group actions find nothing to apply.
        If (UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse UserHelper.TipoUtilizadorProgramaProfessor) Then
            pnlGrupoImpressao.Visible = False
        Else
            PreencheComboGrupoImpressao()
        End If
        PreencheComboAnos()
        PreencheComboMeses(Ano)

        cmbAno.SelectedValue = Ano
        cmbMes.SelectedValue = Mes

        PreencheListaFuncionarios(Ano, Mes)
        PreencheComboFF(Ano, Mes)
        PreencheFuncionarios()

        ' Hidden boxes still pass their Checked values to PodeImprimir.
        If UserHelper.EscolaMultiMoeda Then
            chkSFNSeparado.Visible = False
        End If

        If UserHelper.EscolaPortuguesaAngola Then
            chkSFNSeparado.Visible = False
            chkDetalhe.Visible = False
        End If

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' chkPD and chkPND are mutually exclusive; unticking one just widens the list.
    ''' </summary>
    Private Sub chkPD_Click(sender As Object, e As System.EventArgs) Handles chkPD.Click
        If Inicio Then Exit Sub
        If chkPD.Checked Then chkPND.Checked = False
        PreencheFuncionarios()
    End Sub

    Private Sub chkPND_Click(sender As Object, e As System.EventArgs) Handles chkPND.Click
        If Inicio Then Exit Sub
        If chkPND.Checked Then chkPD.Checked = False
        PreencheFuncionarios()
    End Sub

    ''' <summary>
    ''' Checks that a year and month are chosen, collects the ticked rows and raises PodeImprimir.
    ''' The indexer is used, so two rows with the same FK_Pessoal overwrite each other instead of
    ''' throwing. Unlike the grid filter, the "S" test here is made without Trim.
    ''' </summary>
    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click
        Dim ListaF As New System.Collections.Generic.Dictionary(Of Integer, Boolean)

        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressão", "Ano/Mês inválidos")
            Exit Sub
        End If

        For Each item As DataGridViewRow In DGListaProfessores.Rows
            If CBool(item.Cells(3).Value) Then
                Dim q As DALDTOs.DTOVencimentosDadosFunc = CType(item.Tag, DALDTOs.DTOVencimentosDadosFunc)
                ListaF(q.FK_Pessoal) = (q.Nome_Vinculo = "S")
            End If
        Next

        ' Nothing is raised when no row is ticked.
        If ListaF.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        ' FF stays 0 when cmbFF has no selection, for example after a year change cleared it.
        Dim FF As Integer = 0
        If cmbFF.SelectedItem IsNot Nothing Then FF = CInt(cmbFF.SelectedValue)

        Me.Dispose()
        Me.Close()
        RaiseEvent PodeImprimir(ListaF, FF, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), chkSFNSeparado.Checked,
                                chkDetalhe.Checked, chkFF.Checked)
    End Sub

    ''' <summary>
    ''' Affects only rows currently in the grid; rows hidden by filters are not in it, and any
    ''' redraw resets the ticks.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub
        For Each item As DataGridViewRow In Me.DGListaProfessores.Rows
            item.Cells(3).Value = Me.chkTodos.Checked
        Next
    End Sub

    ''' <summary>
    ''' The Tag comparison skips the redraw when the control reports the value already handled.
    ''' </summary>
    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbFF.SelectedValueChanged
        If Inicio Or cmbFF.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbFF.SelectedValue) = CInt(cmbFF.Tag) Then Exit Sub
        cmbFF.Tag = cmbFF.SelectedValue
        PreencheFuncionarios()
    End Sub

    ''' <summary>
    ''' Clears the month and FF selections and refills the months silently. The list is not reloaded
    ''' and cmbFF is not refilled until a month is picked, so the grid keeps the previous month's
    ''' rows.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio Or cmbAno.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub
        cmbAno.Tag = cmbAno.SelectedValue

        cmbMes.SelectedItem = Nothing
        cmbFF.SelectedItem = Nothing
        Inicio = True
        PreencheComboMeses(CInt(cmbAno.SelectedValue))
        Inicio = False
    End Sub

    ''' <summary>
    ''' Resetting cmbFF's Tag means the 0 chosen by PreencheComboFF is treated as new later. Inicio
    ''' is set so that refill doesn't redraw, and the single redraw then happens through
    ''' PreencheListaFuncionarios with FF 0.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio Or cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub
        cmbMes.Tag = cmbMes.SelectedValue

        cmbFF.SelectedItem = Nothing
        cmbFF.Tag = -2000
        Inicio = True
        PreencheComboFF(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Inicio = False
        PreencheListaFuncionarios(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
    End Sub

    ''' <summary>
    ''' ApagaGrupo runs only if the user presses Yes in the dialog.
    ''' </summary>
    Private Sub btApagarGrupo_Click(sender As System.Object, e As System.EventArgs) Handles btApagarGrupo.Click
        If cmbGrupoImpressao.SelectedItem Is Nothing Then Exit Sub

        Dim MSG As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Eliminar Grupo",
            .ConteudoMensagem = "Eliminar o grupo '" & cmbGrupoImpressao.GetItemText(cmbGrupoImpressao.SelectedItem) & "'?"
        }
        AddHandler MSG.BotaoSimClicked, AddressOf ApagaGrupo
        MSG.ShowDialog()
    End Sub

    ''' <summary>
    ''' The refill leaves the group combo without a selection, so AplicaGrupoImpressao unticks every
    ''' row.
    ''' </summary>
    Private Sub ApagaGrupo()
        Me.Cursor = Cursors.WaitCursor
        sTab.DeleteGrupoImpressao(CInt(cmbGrupoImpressao.SelectedValue), UserHelper.LogUtilizadorIP)
        PreencheComboGrupoImpressao()
        AplicaGrupoImpressao()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ticks rows whose FK_Pessoal, converted with CStr, is in the selected group's list and
    ''' unticks the rest. With no selection, or an unknown group, the list is empty and all rows are
    ''' unticked. The grid is hidden while its cells change.
    ''' </summary>
    Private Sub AplicaGrupoImpressao()
        Me.Cursor = Cursors.WaitCursor

        Me.DGListaProfessores.Visible = False

        Dim ListaRegistos As List(Of String) = New List(Of String)

        If cmbGrupoImpressao.SelectedItem IsNot Nothing Then
            Dim IDGrupo As Integer = CInt(cmbGrupoImpressao.SelectedValue)
            If _ListaGrupos.ContainsKey(IDGrupo) Then ListaRegistos = _ListaGrupos.Item(IDGrupo)
        End If

        Dim q As DALDTOs.DTOVencimentosDadosFunc

        For Each item As DataGridViewRow In DGListaProfessores.Rows

            q = CType(item.Tag, DALDTOs.DTOVencimentosDadosFunc)
            ' The match is exact text: a stored "15" matches FK_Pessoal 15, but " 15" would not.
            If ListaRegistos.Contains(CStr(q.FK_Pessoal)) Then
                item.Cells(dgtImprimir.Name).Value = True
            Else
                item.Cells(dgtImprimir.Name).Value = False
            End If
        Next

        Me.DGListaProfessores.Visible = True

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' There is no Inicio check here, so selections made in code, such as in AlterouGrupoImpressao,
    ''' also apply the group. Only the Tag guard and an empty selection stop it.
    ''' </summary>
    Private Sub cmbGrupoImpressao_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbGrupoImpressao.SelectedValueChanged
        If cmbGrupoImpressao.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbGrupoImpressao.Tag) = CInt(cmbGrupoImpressao.SelectedValue) Then Exit Sub
        cmbGrupoImpressao.Tag = CInt(cmbGrupoImpressao.SelectedValue)
        AplicaGrupoImpressao()
    End Sub

    ''' <summary>
    ''' Returns the FK_Pessoal of each ticked row as a string in grid order, the same format stored
    ''' in _ListaGrupos.
    ''' </summary>
    Private Function GetRegistosImprimir() As List(Of String)
        Dim L As New List(Of String)
        For Each item As DataGridViewRow In DGListaProfessores.Rows
            If CBool(item.Cells(dgtImprimir.Name).Value) = True Then
                Dim q As DALDTOs.DTOVencimentosDadosFunc = CType(item.Tag, DALDTOs.DTOVencimentosDadosFunc)
                L.Add(CStr(q.FK_Pessoal))
            End If
        Next
        Return L
    End Function
    ''' <summary>
    ''' Requires a chosen group and at least one ticked row. The current ticks become the group's
    ''' new member list in the editor, and saving calls AlterouGrupoImpressao.
    ''' </summary>
    Private Sub btEditarGrupo_Click(sender As System.Object, e As System.EventArgs) Handles btEditarGrupo.Click
        If cmbGrupoImpressao.SelectedItem Is Nothing Then
            MyMsg.W("Não escolheu o grupo")
            Exit Sub
        End If

        Dim ListaRegistos As List(Of String) = GetRegistosImprimir()
        If ListaRegistos.Count = 0 Then
            MyMsg.W("Não selecionou nenhum funcionário/docente para impressão")
            Exit Sub
        End If

        Dim F As New JGrupoImpressao()
        AddHandler F.GravouRegisto, AddressOf AlterouGrupoImpressao
        F.PopulateForm(CInt(cmbGrupoImpressao.SelectedValue), cmbGrupoImpressao.GetItemText(cmbGrupoImpressao.SelectedItem), "PE30", ListaRegistos)
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' PK 0 and an empty name open the editor for a new group containing the ticked rows.
    ''' </summary>
    Private Sub btNovoGrupo_Click(sender As System.Object, e As System.EventArgs) Handles btNovoGrupo.Click
        Dim ListaRegistos As List(Of String) = GetRegistosImprimir()
        If ListaRegistos.Count = 0 Then
            MyMsg.W("Não selecionou nenhum funcionário/docente para impressão")
            Exit Sub
        End If

        Dim F As New JGrupoImpressao()
        AddHandler F.GravouRegisto, AddressOf AlterouGrupoImpressao
        F.PopulateForm(0, "", "PE30", ListaRegistos)
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' The refill resets the combo's Tag, so selecting PKGrupo counts as a change and reapplies the
    ''' saved group's ticks to the grid.
    ''' </summary>
    Private Sub AlterouGrupoImpressao(ByVal PKGrupo As Integer)
        PreencheComboGrupoImpressao()
        cmbGrupoImpressao.SelectedValue = PKGrupo
    End Sub

    ''' <summary>
    ''' chkDetalhe and chkSFNSeparado exclude each other; unchecking one leaves the other unchanged.
    ''' </summary>
    Private Sub chkDetalhe_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetalhe.CheckedChanged
        If (chkDetalhe.Checked = True) Then
            chkSFNSeparado.Checked = False
        End If
    End Sub

    Private Sub chkSFNSeparado_CheckedChanged(sender As Object, e As EventArgs) Handles chkSFNSeparado.CheckedChanged
        If (chkSFNSeparado.Checked = True) Then
            chkDetalhe.Checked = False
        End If
    End Sub

End Class

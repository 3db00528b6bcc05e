' Lets the user pick staff members, a date range and an absence type, then passes those choices to
' whoever handles PodeImprimir and closes itself. PopulateForm must be called first: it stores the
' staff key to preselect, sets both dates to today, fills the staff grid and the absence combo,
' and only then clears Inicio so the checkbox handlers start reacting. Each grid row carries its
' DTOListaPessoal in Tag, which btImprimir_Click reads back to build the list it raises. Changing
' either date reloads the absence combo.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Utils
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JEscolherDadosP010
    Inherits InovarMais.Core.Web.FormBase
    ''' <summary>
    ''' Raised once by btImprimir_Click, just before the form closes and disposes itself; FKFalta is
    ''' 0 when "&lt;Todas&gt;" or nothing is selected.
    ''' </summary>
    Public Event PodeImprimir(ByVal L As List(Of DTOListaPessoal), ByVal DataInicio As Date, ByVal DataFim As Date, ByVal FKFalta As Integer, ByVal ImpMesmoSemFaltas As Boolean, ByVal PorDescontarVencimento As Boolean, ByVal MostrarNumMunicipio As Boolean)

    Private ServicoPessoal As New PessoalService
    Private sFalta As New FaltasService
    ''' <summary>
    ''' True while PopulateForm is loading, so the checkbox handlers skip reloading; it starts True,
    ''' so those handlers do nothing before PopulateForm has run.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' Key of the staff member whose row is ticked for printing and selected after each grid
    ''' reload; 0 until PopulateForm sets it.
    ''' </summary>
    Dim _idFuncionario As Integer = 0

    ''' <summary>
    ''' Rebuilds the absence combo with a fixed "&lt;Todas&gt;" row of ID 0 first, then the
    ''' service's absences for the range, fetched only when the start date is not after the end
    ''' date.
    ''' </summary>
    Private Sub FillComboFaltas()
        Me.Cursor = Cursors.WaitCursor
        cmbFalta.DataSource = Nothing
        cmbFalta.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Falta", GetType(String))
        dt.Rows.Add(0, "<Todas>")
        dt.AcceptChanges()
        If dtpDataInicio.Value.Date <= dtpDataFim.Value.Date Then
            Dim lista As List(Of DTOFaltas) = sFalta.GetListaFaltasEntreDatas(dtpDataInicio.Value.Date, dtpDataFim.Value.Date)
            For Each F As DTOFaltas In lista
                Dim S As String = ""
                ' Pads between code and description so codes of 2, 3 or 4 characters line up, e.g.
                ' a 2-character code gets four spaces before the arrow; any other length leaves
                ' the display text empty.
                Select Case Len(F.Letra)
                    Case 2
                        S = F.Letra & "    »  " & F.Descricao
                    Case 3
                        S = F.Letra & "  »  " & F.Descricao
                    Case 4
                        S = F.Letra & " »  " & F.Descricao
                End Select
                dt.Rows.Add(F.PK_Falta, S)
                dt.AcceptChanges()
            Next
        End If

        cmbFalta.DataSource = dt.DefaultView
        cmbFalta.DisplayMember = "Falta"
        cmbFalta.ValueMember = "ID"
        ' Reset to "<Todas>" after every rebuild, so a date change drops any earlier absence
        ' choice.
        cmbFalta.SelectedValue = 0

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads the grid from a service call chosen by user type and filters, then ticks and selects
    ''' the row of _idFuncionario.
    ''' </summary>
    Private Sub PreencheFuncionarios()
        DGListaProfessores.Clear()
        Dim TipoSelecionar As Integer = 0
        Dim Ativo As Boolean = Not chkInativo.Checked
        Dim lista As New List(Of DTOListaPessoal)


        ' chkPD wins if both are checked and neither gives type 0; the click handlers keep the two
        ' mutually exclusive.
        Select Case True
            Case chkPD.Checked
                TipoSelecionar = 1
            Case chkPND.Checked
                TipoSelecionar = 2
        End Select

        ' Select Case True takes the first matching case: professor and non-teaching users get
        ' only their own record, other non-administrator, non-Inovar users get the administrative
        ' list when process management is on, and everyone else gets the general list filtered by
        ' active state and type.
        Select Case True
            Case UserHelper.TipoUtilizadorProgramaProfessor, UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
                lista = ServicoPessoal.DaListaPessoalSoUmFuncionario(UserHelper.TipoIDUtilizadorProgramaPKPessoal)

                'Docente só registará o próprio
            Case Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaInovar 'Outro Tipo de utilizador administrativo
                If UserHelper.EscolaUsaGestaoProcessos Then
                    If UserHelper.EscolaUsaGestaoProcessosVenc Then 'Logado como Vencimentos
                        lista = ServicoPessoal.DaListaPessoalParaAdministrativo(Ativo, UserHelper.TipoIDUtilizadorProgramaPKPessoal, TipoSelecionar)
                    Else
                        lista = ServicoPessoal.DaListaPessoalParaAdministrativo(Ativo, UserHelper.TipoIDUtilizadorProgramaPKPessoal, TipoSelecionar)
                    End If
                Else
                    lista = ServicoPessoal.DaListaPessoal(Ativo, TipoSelecionar)
                End If
            Case chkPD.Checked
                lista = ServicoPessoal.DaListaPessoal(Ativo, TipoSelecionar)
            Case chkPND.Checked
                lista = ServicoPessoal.DaListaPessoal(Ativo, TipoSelecionar)
            Case Else
                lista = ServicoPessoal.DaListaPessoal(Ativo, TipoSelecionar)
        End Select

        For Each L As DTOListaPessoal In lista
            ' True ticks the print checkbox for the preselected staff member.
            Dim _row As Boolean = L.PK_Pessoal = _idFuncionario
            DGListaProfessores.Rows.Add(L.NumProcesso, L.Nome, L.Docente, _row)
            DGListaProfessores.LastRow.Tag = L
        Next

        ' The count acts as a Boolean, so any row enters; finding the preselected row selects it
        ' and returns before sorting, so the name sort runs only when no row matches.
        If DGListaProfessores.Rows.Count Then
            For Each r As DataGridViewRow In DGListaProfessores.Rows
                If CType(r.Tag, DTOListaPessoal).PK_Pessoal = _idFuncionario Then
                    DGListaProfessores.MoveRowAndSelect(r.Index, 0)
                    Return
                End If
            Next
        End If
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Setting the dates may fire the date handlers, which rebuild the combo regardless of Inicio;
    ''' the explicit FillComboFaltas call then runs after the grid is filled.
    ''' </summary>
    Public Overloads Sub PopulateForm(ByVal FKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor

        Inicio = True
        _idFuncionario = FKPessoal
        dtpDataInicio.Value = Date.Now.Date
        dtpDataFim.Value = Date.Now.Date

        ' Hides the filters for users who only ever see their own record.
        If UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then
            chkPD.Visible = False
            chkPND.Visible = False
            chkInativo.Visible = False
        End If

        PreencheFuncionarios()
        FillComboFaltas()
        Inicio = False

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Inicio Then Exit Sub
        If chkPD.Checked Then chkPND.Checked = False
        PreencheFuncionarios()
    End Sub
    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Inicio Then Exit Sub
        If chkPND.Checked Then chkPD.Checked = False
        PreencheFuncionarios()
    End Sub
    ''' <summary>
    ''' Gathers ticked rows through their Tag, checks that at least one is ticked and the dates are
    ''' in order, raises PodeImprimir, then closes and disposes the form.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim _lista As New List(Of DTOListaPessoal)
        For Each _row As DataGridViewRow In DGListaProfessores.Rows
            If CType(_row.Cells(dgtImprimir.Name).Value, Boolean) Then
                Dim l As DTOListaPessoal = CType(_row.Tag, DTOListaPessoal)
                _lista.Add(l)
            End If
        Next

        If _lista.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não selecionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        If dtpDataInicio.Value > dtpDataFim.Value Then
            Utils.MostraMessageBox("Impressões", "A data de início não pode ser maior que a data de fim.")
            Exit Sub
        End If

        Dim _FKFalta As Integer = 0
        If cmbFalta.SelectedItem IsNot Nothing Then _FKFalta = cmbFalta.SelectedValue
        RaiseEvent PodeImprimir(_lista, dtpDataInicio.Value.Date, dtpDataFim.Value.Date, _FKFalta, chkSemFaltas.Checked, chkPorDescontarVencimento.Checked, chkNumeroMunicipio.Checked)
        Close()
        Dispose()
    End Sub
    ''' <summary>
    ''' Ticks or unticks every grid row to match chkTodos; ignored while loading.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub
        For Each _row As DataGridViewRow In DGListaProfessores.Rows
            _row.Cells(dgtImprimir.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        If Inicio Then Exit Sub
        PreencheFuncionarios()
    End Sub

    ''' <summary>
    ''' Not gated by Inicio, so every date change rebuilds the combo at once and resets it to
    ''' "&lt;Todas&gt;".
    ''' </summary>
    Private Sub dtpDataInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataInicio.ValueChanged
        FillComboFaltas()
    End Sub

    Private Sub dtpDataFim_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataFim.ValueChanged
        FillComboFaltas()
    End Sub
End Class

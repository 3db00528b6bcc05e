' A dialog where the user picks employees and a year, and the choice goes back to the caller
' through the PodeImprimir event. The caller sets idFuncionario and listaPKsPessoal, then calls
' PopulateForm. PopulateForm fills the year combo, sets which options are visible and builds the
' grid through PreencheFuncionarios. While Inicio is True, the checkbox handlers do nothing, so
' setup does not rebuild the grid part-way through. Afterwards the filter checkboxes rebuild the
' grid, and btImprimir collects the ticked rows, raises the event and closes the form.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web

Public Class EscolherFuncionariosAno
    Inherits FormBase

#Region " CustomEvents "

    ''' <summary>
    ''' L holds the PK_Pessoal of each ticked row and Ano is the combo's selected year. AnoLetivo
    ''' always comes from the session, not from this form.
    ''' </summary>
    Public Event PodeImprimir(ByVal L As List(Of Int32), Ano As Integer, ImpWord As Boolean, DividirA3A4 As Boolean, ImpRetencaoGlobal As Boolean, ByVal AnoLetivo As Integer, PorAnoLetivo As Boolean)


#End Region

#Region "Variaveis Privadas"

    Private ServicoPessoal As New PessoalService
    Private ServicoUtilVenc As New UtilVencimentosService
    ''' <summary>
    ''' Stays True for the whole of PopulateForm, so handlers fired by its own control changes
    ''' return early.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' When True, the grid ignores listaPKsPessoal and lists the employees returned by the service
    ''' for the selected year.
    ''' </summary>
    Private _SoComVencimento As Boolean = False

#End Region

#Region "Propriedades Publicas"

    Private _idFuncionario As Int32
    Private _listaPKsPessoal As List(Of DTOListaPessoal)

    <Browsable(False)>
    Public Property idFuncionario As Int32
        Get
            Return _idFuncionario
        End Get
        Set(value As Int32)
            _idFuncionario = value
        End Set
    End Property

    <Browsable(False)>
    Public Property listaPKsPessoal As List(Of DTOListaPessoal)
        Get
            Return _listaPKsPessoal
        End Get
        Set(value As List(Of DTOListaPessoal))
            _listaPKsPessoal = value
        End Set
    End Property

#End Region

#Region "Metodos Publicos"

    Public Sub PreencheComboAnos()

        'A combo Ano vai fazer bind a um datasource
        'O datasource desliga-se quer da fonte de dados, quer dos eventos e composição (?)
        'De forma a evitar trabalho inutil/erroneo, limpamos aqui para ficar "surdo", e apenas preenchemos o DataSource no final

        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()


        Dim tAnos As New DataTable
        tAnos.Columns.Add("ID", GetType(System.Int32))
        tAnos.Columns.Add("Valor", GetType(System.String))

        Dim Anos As List(Of Int32) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i = 0 To Anos.Count - 1
            ' ID and Valor hold the same number, so SelectedValue equals the displayed year. For
            ' example, 2023 shows as "2023" and selects as 2023.
            tAnos.Rows.Add(Anos(i), Anos(i))
        Next
        tAnos.AcceptChanges()

        FillCombo(cmbAno, tAnos, "Valor", "ID")
        ' Starts with no year selected, so an unselected combo is caught later by btImprimir's
        ' check unless PopulateForm sets a year.
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000

    End Sub

    Private Sub PreencheFuncionarios()

        DGListaProfessores.Clear()

        Dim auxL As List(Of DTOListaPessoal) = listaPKsPessoal

        ' Reads cmbAno.SelectedValue, so the year must be set before this runs, as PopulateForm
        ' does.
        If _SoComVencimento Then auxL = ServicoUtilVenc.DaListaFuncionariosComVencimentoProcessado(UserHelper.IDDaEscola, cmbAno.SelectedValue)

        For Each l In auxL
            ' The row of idFuncionario starts ticked in the grid.
            Dim PodeSelecionar As Boolean = l.PK_Pessoal = idFuncionario
            ' chkPD keeps only rows with Docente "S", chkPND keeps only "N", and chkInativos keeps
            ' only inactive staff. A Docente value other than "S" or "N" passes both docente
            ' filters.
            If chkPD.Checked AndAlso l.Docente = "N" Then Continue For
            If chkPND.Checked AndAlso l.Docente = "S" Then Continue For
            If chkInativos.Checked AndAlso l._FuncionarioAtivo Then Continue For

            DGListaProfessores.Rows.Add(l.NumProcesso, l.Nome, l.Docente, PodeSelecionar)
            DGListaProfessores.LastRow.Tag = l

        Next

        'Mover a linha do funcionario que ja tem aquela carta para o topo (ja esta selecionado)
        If DGListaProfessores.Rows.Count <> 0 Then
            ' When the idFuncionario row is found, it is moved to the top and selected, and the
            ' method returns before the alphabetical sort. The list is sorted by name only when
            ' that row is absent.
            For Each dgvr As DataGridViewRow In DGListaProfessores.Rows
                If CType(dgvr.Tag, DTOListaPessoal).PK_Pessoal = idFuncionario Then
                    DGListaProfessores.MoveRowAndSelect(dgvr.Index, 0)
                    Exit Sub
                End If
            Next
        End If

        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), ListSortDirection.Ascending)

    End Sub

    Public Sub PopulateForm(ByVal MostraWord As Boolean, ByVal MostraDividirA3A4 As Boolean, ByVal MostraComboAno As Boolean, ByVal MostraSoVencProcessados As Boolean, ByVal MostraPorAnoLetivo As Boolean)

        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        _SoComVencimento = MostraSoVencProcessados

        PreencheComboAnos()
        ' Set after the combo is filled and before PreencheFuncionarios, which depends on this
        ' year.
        cmbAno.SelectedValue = UserHelper.AnoCivilAtivoNaSessao

        chkWord.Visible = MostraWord
        chkDividirA3A4.Visible = MostraDividirA3A4
        ' The global retention option is shown with the A3/A4 option, not by a flag of its own.
        chkRetencaoGlobal.Visible = MostraDividirA3A4

        lblAno.Visible = MostraComboAno
        cmbAno.Visible = MostraComboAno

        chkInativos.Visible = MostraSoVencProcessados
        chkPorAnoLetivo.Visible = MostraPorAnoLetivo

        PreencheFuncionarios()

        Inicio = False
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Metodos Privados"

    Private Sub chkPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPD.Click
        If Inicio Then Exit Sub
        ' Ticking one docente filter clears the other, so the grid is never emptied by both at
        ' once.
        If chkPD.Checked Then chkPND.Checked = False
        PreencheFuncionarios()
    End Sub

    Private Sub chkPND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPND.Click
        If Inicio Then Exit Sub
        If chkPND.Checked Then chkPD.Checked = False
        PreencheFuncionarios()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim L As New List(Of Int32)

        If cmbAno.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou o Ano")
            Exit Sub
        End If

        For Each r As DataGridViewRow In DGListaProfessores.Rows
            If CBool(r.Cells(dgtImprimir.Name).Value) Then
                Dim P As DTOListaPessoal = r.Tag
                ' In school-year mode, non-docentes are dropped even if ticked, so L can end up
                ' empty and trigger the message below.
                If chkPorAnoLetivo.Visible AndAlso chkPorAnoLetivo.Checked AndAlso P.Docente = "N" Then Continue For
                L.Add(P.PK_Pessoal)
            End If
        Next

        If L.Count = 0 Then
            MostraMessageBox("Impressões", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        RaiseEvent PodeImprimir(L, cmbAno.SelectedValue, chkWord.Checked, chkDividirA3A4.Checked, chkRetencaoGlobal.Checked, UserHelper.AnoLetivoAtivoNaSessao, chkPorAnoLetivo.Checked)
        ' The event handlers run synchronously before the form closes and is disposed, so they
        ' must copy anything they need from it.
        Close()
        Dispose()

    End Sub

    Private Sub chkTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub

        For Each r As DataGridViewRow In DGListaProfessores.Rows
            ' Overwrites every row, discarding individual ticks, including the preselected
            ' idFuncionario row.
            r.Cells(dgtImprimir.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub chkInativos_Click(sender As Object, e As EventArgs) Handles chkInativos.Click
        If Inicio Then Exit Sub
        PreencheFuncionarios()
    End Sub

    Private Sub chkPorAnoLetivo_CheckedChanged(sender As Object, e As EventArgs) Handles chkPorAnoLetivo.CheckedChanged
        ' Acts only when the box becomes checked. Unchecking does not restore the ticks it
        ' cleared.
        If Inicio OrElse Not chkPorAnoLetivo.Checked Then Exit Sub

        For Each dgvr As DataGridViewRow In DGListaProfessores.Rows
            If CType(dgvr.Tag, DTOListaPessoal).Docente = "N" AndAlso CBool(dgvr.Cells(dgtImprimir.Name).Value) Then dgvr.Cells(dgtImprimir.Name).Value = False
        Next
    End Sub

#End Region

End Class

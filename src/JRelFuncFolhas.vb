' Shows the abono records of one rubric for a given year, month and FF in a grid, with an activity
' filter, a running total and an Excel export. The caller sets the public properties and then
' calls PopulateForm, which stores the mode flags and calls PreencheTabela. Every reload goes back
' through PreencheTabela, which also builds the activity combo the first time it loads any
' records. In extra-data mode, rows whose record has a positive PK_VencimentoAbonos and a non-zero
' FK_Vencimento can be edited, deleted and saved, and new ones are added through
' JFuncionariosVenc. The Inicio flag and the combo's Tag stop the combo's change event from
' causing unwanted reloads.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Collections.DataTable
Imports InovarMais.Core.Shared
Imports i9.Services
Imports i9.Core.Utils
Imports InovarMais.Utilizadores
Imports System.ComponentModel
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Public Class JRelFuncFolhas
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Loads the base abono records, while sFNew loads, saves and deletes the extra records.
    ''' </summary>
    Private ServicoFolhas As New InovarServices.Pessoal.UtilVencimentosFolhas
    Private sFNew As New InovarServices.Pessoal.UtilVencimentosNew
#Region "PROPERTIES"
    ''' <summary>
    ''' PopulateForm and PreencheTabela read these properties without checking them, so all of them
    ''' must be set before PopulateForm is called.
    ''' </summary>
    Private _anoVenc As Integer
    <Browsable(False)>
    Public Property anoVenc As Integer
        Get
            Return _anoVenc
        End Get
        Set(value As Integer)
            _anoVenc = value
        End Set
    End Property

    Private _mesVenc As Integer
    <Browsable(False)>
    Public Property mesVenc As Integer
        Get
            Return _mesVenc
        End Get
        Set(value As Integer)
            _mesVenc = value
        End Set
    End Property

    Private _ffVenc As Integer
    <Browsable(False)>
    Public Property ffVenc As Integer
        Get
            Return _ffVenc
        End Get
        Set(value As Integer)
            _ffVenc = value
        End Set
    End Property


    Private _idVinculo As Integer
    <Browsable(False)>
    Public Property idVinculo As Integer
        Get
            Return _idVinculo
        End Get
        Set(value As Integer)
            _idVinculo = value
        End Set
    End Property

    Private _idRubrica As Integer
    <Browsable(False)>
    Public Property idRubrica As Integer
        Get
            Return _idRubrica
        End Get
        Set(value As Integer)
            _idRubrica = value
        End Set
    End Property

    Private _nomeRubrica As String
    <Browsable(False)>
    Public Property nomeRubrica As String
        Get
            Return _nomeRubrica
        End Get
        Set(value As String)
            _nomeRubrica = value
        End Set
    End Property

    Private _siglaRubrica As String
    <Browsable(False)>
    Public Property siglaRubrica As String
        Get
            Return _siglaRubrica
        End Get
        Set(value As String)
            _siglaRubrica = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Activity codes offered in the combo. The list is filled only while it is empty, so the combo
    ''' is built once per form unless the first load returned no records.
    ''' </summary>
    Private LAtiv As New List(Of Integer)

    ''' <summary>
    ''' Builds the combo source with a leading 0 "--" entry, meaning all activities, followed by
    ''' each sorted code used as both ID and text.
    ''' </summary>
    Private Sub PreencheComboAtiv()
        Dim dt As New DataTable
        LAtiv.Sort()

        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))
        dt.AcceptChanges()

        dt.Rows.Add(0, "--")

        For i As Integer = 0 To LAtiv.Count - 1
            dt.Rows.Add(LAtiv(i), LAtiv(i))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(cmbAtividade, dt, "Valor", "ID")
        ' Tag holds the filter the change handler last applied. Starting it at -1000 means any
        ' later choice, including "--", counts as a change.
        cmbAtividade.Tag = -1000
        cmbAtividade.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Reloads the grid from the services and keeps only records whose Tipo_Abono equals Ativ, or
    ''' all records when Ativ is 0. The total is the sum of the rows kept.
    ''' </summary>
    Private Sub PreencheTabela(Ativ As Integer)
        Me.Cursor = Cursors.WaitCursor
        DGFuncionarios.Clear()

        ' Nothing on a Double is 0, so the sum starts at zero.
        Dim TotalValores As Double = Nothing

        Dim ListaVerificaFF As Boolean = ServicoFolhas.VerificaFolhaVencimentosUnicaAnoMes(UserHelper.IDDaEscola, anoVenc, mesVenc)
        Dim folhas = ServicoFolhas.GetValoresAbonosFolhaVencimentosComFuncionarios(UserHelper.IDDaEscola, anoVenc, mesVenc, ffVenc, idVinculo, ListaVerificaFF, idRubrica)

        ' Extra records are appended to the same list, so they go through the same filter, sort
        ' and total as the base records.
        If _AbonoComDadosExtra Then
            folhas.AddRange(sFNew.GetValoresFolhaVencDescrRubrVencimentosExtra(_PKFolhaVencDescrRubr, anoVenc, UserHelper.EscolaNIFEscola))
        End If

        If Me.LAtiv.Count = 0 Then
            'Preenche Atividades combo
            LAtiv = folhas.Distinct(Of DTOVencimentoAbono)("Tipo_Abono").ToList()
            PreencheComboAtiv()
        End If

        For Each reg As DTOVencimentoAbono In folhas.OrderBy(Function(x) x.Nome_Abono)
            If Ativ = 0 OrElse Ativ = reg.Tipo_Abono Then
                TotalValores += reg.Valor_Abono
                Dim CorNome As Boolean = False
                ' A record is editable only in extra-data mode, with a positive
                ' PK_VencimentoAbonos and a non-zero FK_Vencimento. The same test controls
                ' deletion and saving.
                If _AbonoComDadosExtra AndAlso reg.PK_VencimentoAbonos > 0 Then
                    If reg.FK_Vencimento < 0 OrElse reg.FK_Vencimento > 0 Then
                        CorNome = True
                    End If
                End If

                ' Editable rows get " (M)" appended to the name. The row's Tag keeps the DTO for
                ' the click, delete, save and new-record handlers.
                DGFuncionarios.Rows.Add(reg.Classificacao_Economica, reg.Nome_Abono & If(CorNome, " (M)", ""), reg.Tipo_Abono, reg.Valor_Abono)
                Dim rowFunc As DataGridViewRow = DGFuncionarios.LastRow
                rowFunc.Tag = reg
                If CorNome Then
                    ' Only the value cell is unlocked, so the amount is the only field that can be
                    ' edited.
                    rowFunc.Cells(dgtValor.Name).ReadOnly = False
                Else
                    rowFunc.Cells(dgtValor.Name).ReadOnly = True
                End If
            End If
        Next

        ' Rows were added in Nome_Abono order, and the grid is then sorted by the name column,
        ' whose text includes any " (M)" suffix.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' The total is rounded to two decimals before formatting, so for values 10.5, 20.25 and 5
        ' the text shows 35.75.
        txtTotal.Text = FormatarTexto2CasaDecimais(Math.Round(TotalValores, 2))

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mode flags copied from PopulateForm. _PKFolhaVencDescrRubr identifies the extra-data set
    ''' that is loaded, saved against and passed to JFuncionariosVenc.
    ''' </summary>
    Private _AbonoComDadosExtra As Boolean = False
    Private _PKFolhaVencDescrRubr As Integer = 0
    Private _Docente As Boolean = False
    ''' <summary>
    ''' True while PopulateForm runs, so the combo selection made by PreencheComboAtiv does not
    ''' trigger a second PreencheTabela.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Entry point once the properties are set. It shows the save and new buttons only in
    ''' extra-data mode and does the first unfiltered load.
    ''' </summary>
    Public Sub PopulateForm(AbonoComDadosExtra As Boolean, PKFolhaVencDescrRubr As Integer, Docente As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        _AbonoComDadosExtra = AbonoComDadosExtra
        _PKFolhaVencDescrRubr = PKFolhaVencDescrRubr
        _Docente = Docente

        Me.Text = "RUBRICA " & UCase(siglaRubrica) & " (" & DaNomeMes(mesVenc, False) & " - " & anoVenc & " - FF " & ffVenc & ")"
        lblDescricaoRubrica.Text = nomeRubrica
        btNovoRegisto.Visible = _AbonoComDadosExtra
        btGravar.Visible = _AbonoComDadosExtra
        PreencheTabela(0)

        ' Inicio is cleared only after the load, so the combo's initial selection is ignored.
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads only after initial population, when an item is selected and its value differs from
    ''' the Tag. Tag is updated first, so a repeated event for the same value does nothing.
    ''' </summary>
    Private Sub cmbAtividade_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAtividade.SelectedValueChanged
        If Not (Inicio Or cmbAtividade.SelectedItem Is Nothing) Then
            If CInt(cmbAtividade.Tag) <> CInt(cmbAtividade.SelectedValue) Then
                cmbAtividade.Tag = cmbAtividade.SelectedValue
                PreencheTabela(CInt(cmbAtividade.SelectedValue))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exports exactly what the grid shows, so the activity filter and unsaved edits are included.
    ''' Empty or unconvertible cells become 0 or an empty string.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Dim SRV As New InovarServices.GLOBAL_.UtilService

        Dim dt As New DataTable
        dt.Columns.Add("Processo", GetType(Int32))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Atividade", GetType(Int32))
        dt.Columns.Add("Valor", GetType(Double))
        dt.AcceptChanges()

        For Each reg As DataGridViewRow In DGFuncionarios.Rows
            dt.Rows.Add(SRV.TryGetValue(Of Integer)(reg.Cells(dgtNumeroProcesso.Name).Value, 0),
                        SRV.TryGetValue(Of String)(reg.Cells(dgtNome.Name).Value, ""),
                        SRV.TryGetValue(Of Integer)(reg.Cells(dgtAtividade.Name).Value, 0),
                        SRV.TryGetValue(Of Double)(reg.Cells(dgtValor.Name).Value, 0)
                       )
        Next

        dt.AcceptChanges()
        Me.SendFile(dt.ExportToNewByteArrayExcel, "DadosFiltrados.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' In extra-data mode, the delete button appears only for a clicked row that passes the
    ''' editability test. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub DGFuncionarios_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFuncionarios.CellClick
        If _AbonoComDadosExtra AndAlso e.RowIndex >= 0 Then
            Dim reg As DTOVencimentoAbono = DGFuncionarios.Rows(e.RowIndex).Tag

            If reg.PK_VencimentoAbonos > 0 Then
                If reg.FK_Vencimento < 0 OrElse reg.FK_Vencimento > 0 Then
                    btApagarRubrica.Visible = True
                    Exit Sub
                End If
            End If
            btApagarRubrica.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens JFuncionariosVenc with the Classificacao_Economica of each row now in the grid, so
    ''' rows hidden by the activity filter are not in the list. When that form raises Gravou, the
    ''' grid reloads unfiltered.
    ''' </summary>
    Private Sub btNovoRegisto_Click(sender As Object, e As EventArgs) Handles btNovoRegisto.Click
        If _AbonoComDadosExtra Then

            Dim LFuncs As New List(Of Integer)
            For Each reg As DataGridViewRow In DGFuncionarios.Rows
                Dim aba As DTOVencimentoAbono = reg.Tag
                LFuncs.Add(aba.Classificacao_Economica)
            Next

            Dim frm As New JFuncionariosVenc
            frm.PopulateForm(_anoVenc, _mesVenc, _ffVenc, _Docente, LFuncs, _PKFolhaVencDescrRubr)
            AddHandler frm.Gravou, AddressOf CriouNovoRegisto

            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Sums only the cells that IsNumeric accepts, so empty or text values count as zero. It runs
    ''' after a value cell is edited.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim TotalValores As Double = Nothing

        For Each reg As DataGridViewRow In DGFuncionarios.Rows

            If IsNumeric(reg.Cells(dgtValor.Name).Value) Then
                TotalValores += reg.Cells(dgtValor.Name).Value
            End If
        Next

        txtTotal.Text = FormatarTexto2CasaDecimais(Math.Round(TotalValores, 2))
    End Sub

    ''' <summary>
    ''' Resets the filter to all activities. Setting Tag to 0 before SelectedValue makes the change
    ''' handler see no change, so the grid loads once here rather than twice. LAtiv is kept, so the
    ''' combo options are not rebuilt.
    ''' </summary>
    Private Sub CriouNovoRegisto()
        cmbAtividade.Tag = 0
        cmbAtividade.SelectedValue = 0
        PreencheTabela(0)
    End Sub

    ''' <summary>
    ''' Acts on the current row only if it passes the editability test, and deletion runs only after
    ''' the user confirms.
    ''' </summary>
    Private Sub btApagarRubrica_Click(sender As Object, e As EventArgs) Handles btApagarRubrica.Click
        If _AbonoComDadosExtra AndAlso DGFuncionarios.CurrentRow IsNot Nothing Then
            Dim reg As DTOVencimentoAbono = DGFuncionarios.CurrentRow.Tag

            If reg.PK_VencimentoAbonos > 0 Then
                If reg.FK_Vencimento < 0 OrElse reg.FK_Vencimento > 0 Then
                    MyMsg.YN("Apagar registo selecionado?", Sub() Me.ApagaRegisto(reg.PK_VencimentoAbonos))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the extra record, logging the user's IP, then reloads with the filter reset.
    ''' </summary>
    Private Sub ApagaRegisto(PKRegisto As Integer)
        Me.Cursor = Cursors.WaitCursor
        sFNew.DeleteFolhaVencDescrRubrVencimentosExtra(PKRegisto, UserHelper.LogUtilizadorIP)
        CriouNovoRegisto()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the value of each editable row in the grid, then closes and disposes the form. Rows
    ''' hidden by the filter are not saved.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If _AbonoComDadosExtra Then

            Me.Cursor = Cursors.WaitCursor
            For Each reg As DataGridViewRow In DGFuncionarios.Rows
                Dim aba As DTOVencimentoAbono = reg.Tag
                If aba.PK_VencimentoAbonos > 0 Then
                    If aba.FK_Vencimento < 0 OrElse aba.FK_Vencimento > 0 Then
                        ' The value stays 0 when the cell is not numeric, so an empty cell is
                        ' saved as zero.
                        Dim val As Double = Nothing
                        If IsNumeric(reg.Cells(dgtValor.Name).Value) Then
                            val = reg.Cells(dgtValor.Name).Value
                        End If

                        sFNew.SaveFolhaVencDescrRubrVencimentosExtra(aba.PK_VencimentoAbonos, _PKFolhaVencDescrRubr, aba.FK_Abono, aba.FK_Vencimento, val, UserHelper.LogUtilizadorIP)
                    End If
                End If
            Next

            Me.Cursor = Cursors.Default
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs after a value cell on an editable row is validated. It rewrites the cell's text through
    ''' CDoublePontosParaVirgula and refreshes the total, and it skips the header row, a read-only
    ''' grid or a read-only row.
    ''' </summary>
    Private Sub DGFuncionarios_CellValidated(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFuncionarios.CellValidated
        If Not (e.RowIndex = -1 Or DGFuncionarios.ReadOnly) Then
            If Not DGFuncionarios.Rows(e.RowIndex).ReadOnly Then
                Dim dgRow As DataGridViewRow = DGFuncionarios.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case dgtValor.Index
                        dgRow.Cells.Item(dgtValor.Index).Value = CStr(CDoublePontosParaVirgula(CStr(dgRow.Cells.Item(dgtValor.Index).Value)))
                        CalculaTotal()
                End Select
            End If
        End If
    End Sub
End Class

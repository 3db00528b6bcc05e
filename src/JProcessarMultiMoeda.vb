' Loads one month's multi-currency salary lines for the current school from the salary service and
' shows them in a grid. The user edits reference values and their type ("V" or "%"), and the
' service's GenerateProporcao turns them into final euro and other-currency amounts. Changes are
' saved back together with the exchange rate and its date. PopulateForm must run first: it stores
' year and month, fetches the header DTO and fills the grid. Each grid row's Tag holds its line
' object, which save, export and delete read. After a save or delete the DTO is fetched again and
' the grid is rebuilt, while _FezAlteracoes holds back closing until unsaved edits are confirmed.
Imports System
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports InovarMais.Core.Shared
Imports System.Data
Imports InovarServices

#Disable Warning IDE1006 ' Naming Styles
''' <summary>
''' Form base class supplies SendFile, which the two export handlers use to push generated
''' spreadsheets to the browser.
''' </summary>
Public Class JProcessarMultiMoeda : Inherits InovarMais.Core.Web.FormBase

#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' One service instance is shared by every load, save, delete, log and proportion call in the
    ''' form.
    ''' </summary>
    Private sVenc As New InovarServices.Pessoal.VencimentoMultiMoedaService()
    ''' <summary>
    ''' Set by PreencheTotais(True) after edits or bulk processing; cleared after a save or a
    ''' confirmed close. FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Private _FezAlteracoes As Boolean = False
    ''' <summary>
    ''' Header for the loaded month; replaced on every reload. Its _LinhasVencimento list is also
    ''' the source for the differences filter.
    ''' </summary>
    Private _Dto As InovarServices.DALDTOsPESSOAL.DTOMultiMoeda = Nothing
    ''' <summary>
    ''' Year and month stay zero until PopulateForm stores them; every later service call passes
    ''' these two values.
    ''' </summary>
    Private _Ano As Int32 = 0
    Private _Mes As Int32 = 0
    ''' <summary>
    ''' FillLista only ever sets this to True and never clears it, so a caller that reloads must
    ''' reset it first for the result to reflect fresh data (ApagaRegisto does).
    ''' </summary>
    Private _TemDiferencasVencimento As Boolean = False
    ''' <summary>
    ''' Tracks grid edits so the save button can be flagged; PopulateForm switches it off while
    ''' filling so loading does not count as an edit.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty()


    ''' <summary>
    ''' An empty grid means nothing to save, so no dialog is shown; saving itself runs only through
    ''' the Yes button's handler.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtGravar.Click
        If DGVencimentos.Rows.Count = 0 Then Return
        Dim objMessage As New MyYesOrNoMessageBox() With {
           .TituloMensagem = "Vencimentos",
           .ConteudoMensagem = "Gravar Alterações ?"
        }
        AddHandler objMessage.BotaoSimClicked, AddressOf GravaAlteracoes
        objMessage.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds one two-row table used for both type combos. Display text and key are the same
    ''' string, so a cell's value equals what the user sees ("V" or "%").
    ''' </summary>
    Private Sub FillComboTipo()
        Dim _Table As New DataTable
        _Table.Columns.Add("PK", GetType(System.String))
        _Table.Columns.Add("Valor", GetType(System.String))
        _Table.Rows.Add("V", "V")
        _Table.Rows.Add("%", "%")
        _Table.AcceptChanges()

        Gui.FillCombo(dgtcmbTipoReferencia, _Table, "Valor", "PK")
        Gui.FillCombo(dgtcmbTipoReferenciaSFN, _Table, "Valor", "PK")
    End Sub

    ''' <summary>
    ''' Copies each visible row's edited cells into the line object in its Tag, writes rate and date
    ''' into _Dto, saves, then reloads from the service. Only rows currently in the grid are copied,
    ''' so with the differences filter on, hidden lines keep their previous values.
    ''' </summary>
    Private Sub GravaAlteracoes()
        Me.Cursor = Cursors.WaitCursor

        For Each row As DataGridViewRow In DGVencimentos.Rows
            Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = row.Tag

            Dim _ValorReferencia As Double = 0.0R
            Dim _ValorReferenciaTipo As String = ""
            Dim _ValorReferenciaSFN As Double = 0.0R
            Dim _ValorReferenciaTipoSFN As String = ""
            Dim _ValorVencimentoEuro As Double = 0.0R
            Dim _ValorVencimentoOutraMoeda As Double = 0.0R

            ' Combo values are assigned as they are; an empty combo cell leaves the type as
            ' Nothing rather than "".
            _ValorReferenciaTipo = row.Cells(dgtcmbTipoReferencia.Name).Value
            _ValorReferenciaTipoSFN = row.Cells(dgtcmbTipoReferenciaSFN.Name).Value

            ' Empty or non-numeric cells keep the 0 default, so a cleared reference is saved as
            ' zero.
            If (IsNumeric(row.Cells(dgtValorReferencia.Name).Value) = True) Then
                _ValorReferencia = row.Cells(dgtValorReferencia.Name).Value
            End If

            If (IsNumeric(row.Cells(dgtValorReferenciaSFN.Name).Value) = True) Then
                _ValorReferenciaSFN = row.Cells(dgtValorReferenciaSFN.Name).Value
            End If

            If (IsNumeric(row.Cells(dgtVencimentoEuro.Name).Value) = True) Then
                _ValorVencimentoEuro = row.Cells(dgtVencimentoEuro.Name).Value
            End If

            If (IsNumeric(row.Cells(dgtVencimentoMT.Name).Value) = True) Then
                _ValorVencimentoOutraMoeda = row.Cells(dgtVencimentoMT.Name).Value
            End If

            objDTO._ValorReferencia = _ValorReferencia
            objDTO._ValorReferenciaTipo = _ValorReferenciaTipo
            objDTO._ValorReferenciaSFN = _ValorReferenciaSFN
            objDTO._ValorReferenciaTipoSFN = _ValorReferenciaTipoSFN
            objDTO._ValorVencimentoEuro = _ValorVencimentoEuro
            objDTO._ValorVencimentoOutraMoeda = _ValorVencimentoOutraMoeda
        Next

        ' A blank or non-numeric rate is saved as 0, the same fallback used by the recalculation
        ' paths.
        Dim _TaxaCambio As Double = 0.0R
        If Trim(txtCambio.Text) <> "" AndAlso IsNumeric(txtCambio.Text) Then
            _TaxaCambio = txtCambio.Text
        End If
        _Dto._TaxaCambio = _TaxaCambio
        ' Only the date part is kept; any time component of the picker is dropped.
        _Dto._DataTaxaCambio = dtpDataCambio.Value.Date

        sVenc.SaveVencimentoOutraMoeda(_Dto, UserHelper.IDDaEscola, _Ano, _Mes, UserHelper.LogUtilizadorIP)

        'Volta a ler o que já está gravado
        _Dto = sVenc.GetVencimentoMultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes, True, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaDescricaoMoeda, UserHelper.EscolaPortuguesaSaoTomePrincipe)
        ' The rebuilt grid and the log label now show the stored state, including any values the
        ' service altered while saving.
        FillLista(_Dto._LinhasVencimento)
        lblLog.Text = sVenc.GetTextoLogCriacaoAlteracao(_Dto._PKMultiMoeda)

        ' Reset last so the close prompt no longer fires for changes that were just stored.
        _FezAlteracoes = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the given lines, with one row per line and the line object kept in
    ''' the row's Tag. It counts teaching and non-teaching staff, highlights lines whose stored base
    ''' salary differs from the current one, sorts by name and recomputes totals without marking the
    ''' form as changed.
    ''' </summary>
    Private Sub FillLista(ByVal Lista As List(Of InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha))
        Me.Cursor = Cursors.WaitCursor

        ' Clearing first lets reloads and filter toggles reuse this method without leaving
        ' duplicate rows.
        DGVencimentos.Clear()

        Dim _CountDocente As Int32 = 0
        Dim _CountNaoDocente As Int32 = 0
        For Each obj As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha In Lista
            ' Argument order must match the grid's column order: process, name, S/N teacher flag,
            ' base, allowances, deductions, reference and type, SFN in euro and other currency,
            ' SFN reference and type, and final euro and other-currency amounts.
            DGVencimentos.Rows.Add(obj._Processo,
                                   obj._NomeFuncionario,
                                   If(obj._Docente = True, "S", "N"),
                                   obj._VencimentoBase,
                                   obj._ValorAbonoOutraMoeda,
                                   obj._ValorDescontoOutraMoeda,
                                   obj._ValorReferencia,
                                   obj._ValorReferenciaTipo,
                                   obj._ValorSFNEuro,
                                   obj._ValorSFNOutraMoeda,
                                   obj._ValorReferenciaSFN,
                                   obj._ValorReferenciaTipoSFN,
                                   obj._ValorVencimentoEuro,
                                   obj._ValorVencimentoOutraMoeda)

            ' The row just added is fetched to attach its line object; save, export, delete and
            ' CellEndEdit all read back this Tag.
            Dim row As DataGridViewRow = DGVencimentos.LastRow()
            row.Tag = obj

            If obj._Docente = True Then
                _CountDocente += 1
            Else
                _CountNaoDocente += 1
            End If
            ' Example: a stored base of 1000.00 against a current base of 1050.00 colours the row
            ' and makes it eligible for deletion via btApagarRegisto.
            If obj._VencimentoBase <> obj._VencimentoBaseAtual Then
                _TemDiferencasVencimento = True
                row.DefaultCellStyle.BackColor = Color.OrangeRed
                row.DefaultCellStyle.ForeColor = Color.WhiteSmoke
            End If
        Next
        ' Sorting after filling is safe because each Tag moves with its row, so no code relies on
        ' row index matching list position.
        DGVencimentos.Sort(DGVencimentos.Columns(dgtNome.Name), ListSortDirection.Ascending)

        ' False keeps a plain load from setting _FezAlteracoes.
        PreencheTotais(False)
        lblTotalFuncionarios.Text = "Total de " & _CountDocente & " Docentes" & vbCrLf & "Total de " & _CountNaoDocente & " Funcionários"

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Entry point the caller must use before showing the form. Dirty warnings are disabled for the
    ''' whole setup and re-enabled at the end, so filling controls is not mistaken for user edits.
    ''' Bloqueado switches the form to read-only.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Int32, ByVal Mes As Int32, ByVal Bloqueado As Boolean)
        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _Ano = Ano
        _Mes = Mes

        ' Column headers, labels and tooltip take the school's currency code and name from
        ' UserHelper, so the same form serves whatever second currency is configured.
        ToolTip1.SetToolTip(txtCambio, "Taxa de Cambio do Euro para o " & UserHelper.EscolaMultiMoedaDescricaoMoeda & "")

        dgtAbonosMT.HeaderText = "Abonos " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        dgtDescMT.HeaderText = "Desc. " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        dgtSFNMT.HeaderText = "SFN " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""
        dgtVencimentoMT.HeaderText = "Vencim. " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""

        Label4.Text = "Cambio " & UserHelper.EscolaMultiMoedaSiglaMoeda & ""

        txtCambio.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' Title example: month 3, year 2020, blocked gives the upper-cased month name, "/2020" and
        ' the blocked suffix.
        Me.Text = " VENCIMENTOS " & UCase(Utils.DaNomeMes(_Mes, False)) & "/" & _Ano & If(Bloqueado, " (Mês Bloqueado)", "")
        ' Combos are filled before FillLista so the combo cells already have "V" and "%" items for
        ' the values written into them.
        FillComboTipo()
        _Dto = sVenc.GetVencimentoMultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes, True, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaDescricaoMoeda, UserHelper.EscolaPortuguesaSaoTomePrincipe)
        ' The Double rate is converted implicitly to text here and parsed back with IsNumeric
        ' whenever it is used.
        txtCambio.Text = _Dto._TaxaCambio
        dtpDataCambio.Value = _Dto._DataTaxaCambio
        FillLista(_Dto._LinhasVencimento)

        ' The filter button appears only when at least one loaded line has a base salary
        ' difference.
        btDiferencaVenc.Visible = _TemDiferencasVencimento

        lblLog.Text = sVenc.GetTextoLogCriacaoAlteracao(_Dto._PKMultiMoeda)

        ' A blocked month disables editing, saving, processing and deletion; the two export
        ' buttons stay available.
        If Bloqueado = True Then
            txtCambio.Enabled = False
            dtpDataCambio.Enabled = False
            BtGravar.Enabled = False
            btProcessar.Enabled = False
            btApagarRegisto.Enabled = False
            DGVencimentos.ReadOnly = True
        End If
        ' The sent-data export is offered only when a saved header exists, that is, when its key
        ' is non-zero.
        btPrimavera.Visible = (_Dto._PKMultiMoeda <> 0)

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPD.CheckedChanged
    End Sub

    Private Sub chkPND_CheckedChanged(sender As Object, e As EventArgs) Handles chkPND.CheckedChanged
    End Sub

    ''' <summary>
    ''' Enter on the search box selects the first matching row. Numeric text matches the process
    ''' number exactly; other text matches a case-insensitive substring of the name. Blank text is
    ''' ignored, and a failed search shows a message.
    ''' </summary>
    Private Sub txtProcurar_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcurar.EnterKeyDown
        If Trim(txtProcurar.Text) <> "" Then
            Dim _Encontrou = False
            If IsNumeric(txtProcurar.Text) Then
                'Pesquisa por numero proc
                For Each row As DataGridViewRow In DGVencimentos.Rows
                    ' Comparison is on the string form, so "012" does not match process 12.
                    If CStr(row.Cells(dgtNumeroProcesso.Name).Value) = txtProcurar.Text Then
                        _Encontrou = True
                        DGVencimentos.MoveRowAndSelect(row.Index, 0)
                        Dim rowVisivel As DataGridViewRow = DGVencimentos.Rows(0)
                        Exit For
                    End If
                Next
                If _Encontrou = False Then
                    Utils.MostraMessageBox("Procurar", "Processo inválido.")
                End If
            Else
                'Pesquisa por nome
                For Each row As DataGridViewRow In DGVencimentos.Rows
                    If UCase(CStr(row.Cells(dgtNome.Name).Value)).Contains(UCase(txtProcurar.Text)) Then
                        _Encontrou = True
                        DGVencimentos.MoveRowAndSelect(row.Index, 0)
                        Dim rowVisivel As DataGridViewRow = DGVencimentos.Rows(0)
                        Exit For
                    End If
                Next
                If _Encontrou = False Then
                    Utils.MostraMessageBox("Procurar", "Nome inválido.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums the numeric cells of every grid row into seven totals, skipping blank or non-numeric
    ''' cells. Other-currency allowances, deductions and SFN are rounded to whole units, while euro
    ''' values and the final other-currency total keep two decimals. Example: allowances 1500.4 +
    ''' 2000.3 = 3500.7, shown as 3501. PintaBotao True marks unsaved changes.
    ''' </summary>
    Private Sub PreencheTotais(PintaBotao As Boolean)
        Dim _TotalVencimentoBase As Double = 0.0R
        Dim _TotalVencimentoEuro As Double = 0.0R
        Dim _TotalVencimentoOutraMoeda As Double = 0.0R

        Dim _TotalAbonoMT As Double = 0.0R
        Dim _TotalDescMT As Double = 0.0R

        Dim _TotalSFNEuro As Double = 0.0R
        Dim _TotalSFNMT As Double = 0.0R

        Me.Cursor = Cursors.WaitCursor

        For Each row As DataGridViewRow In DGVencimentos.Rows
            If IsNumeric(row.Cells(dgtVencimentoBase.Name).Value) Then _TotalVencimentoBase += row.Cells(dgtVencimentoBase.Name).Value
            If IsNumeric(row.Cells(dgtVencimentoEuro.Name).Value) Then _TotalVencimentoEuro += row.Cells(dgtVencimentoEuro.Name).Value
            If IsNumeric(row.Cells(dgtVencimentoMT.Name).Value) Then _TotalVencimentoOutraMoeda += row.Cells(dgtVencimentoMT.Name).Value

            If IsNumeric(row.Cells(dgtAbonosMT.Name).Value) Then _TotalAbonoMT += row.Cells(dgtAbonosMT.Name).Value
            If IsNumeric(row.Cells(dgtDescMT.Name).Value) Then _TotalDescMT += row.Cells(dgtDescMT.Name).Value

            If IsNumeric(row.Cells(dgtSFNEuro.Name).Value) Then _TotalSFNEuro += row.Cells(dgtSFNEuro.Name).Value
            If IsNumeric(row.Cells(dgtSFNMT.Name).Value) Then _TotalSFNMT += row.Cells(dgtSFNMT.Name).Value
        Next

        lblTotalVencBase.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalVencimentoBase, 2))
        lblTotalAbonosMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalAbonoMT, 0))
        lblTotalDescMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalDescMT, 0))
        lblTotalSFNEuro.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalSFNEuro, 2))
        lblTotalSFNMT.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalSFNMT, 0))
        lblTotalVencEuro.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalVencimentoEuro, 2))
        lblTotalVencOutraMoeda.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(_TotalVencimentoOutraMoeda, 2))

        If PintaBotao = True Then _FezAlteracoes = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGListaProfessores_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGVencimentos.CellBeginEdit
    End Sub

    ''' <summary>
    ''' Recomputes one row after a cell edit. For any of the four reference columns it reads both
    ''' reference values and both types, taking the just-edited cell for its own column. It
    ''' normalises decimal separators in place and calls GenerateProporcao with base euro, rate,
    ''' reference and type, other-currency allowance, SFN euro, SFN other currency, and SFN
    ''' reference and type. Item1 becomes the final euro amount and Item2 the final other-currency
    ''' amount.
    ''' </summary>
    Private Sub DGVencimentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVencimentos.CellEndEdit
        Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = DGVencimentos.Rows(e.RowIndex).Tag
        Dim _Processar = False

        ' The calculation uses the line's euro base from the DTO, not the base shown in the grid
        ' column.
        Dim VencimentoBase As Double = objDTO._ValorVencBaseEuro
        Dim SFN As Double = objDTO._ValorSFNEuro
        Dim _ValorReferencia As Double = 0.0R
        Dim _ValorReferenciaTipo As String = ""
        Dim _TaxaCambio As Double = 0.0R
        Dim _ValorReferenciaSFN As Double = 0.0R
        Dim _ValorReferenciaTipoSFN As String = ""

        If Trim(txtCambio.Text) <> "" AndAlso IsNumeric(txtCambio.Text) Then _TaxaCambio = txtCambio.Text
        ' Both final cells go back to grey on every edit; they turn red only if the direct-edit
        ' check below fails.
        DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Style.ForeColor = Color.Gray
        DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Style.ForeColor = Color.Gray

        ' Only the four reference columns and the two final columns are handled; edits elsewhere
        ' change nothing and do not mark the form as changed.
        Select Case e.ColumnIndex
            Case dgtValorReferencia.Index
                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    ' The normalised value is written back to the cell before being read into the
                    ' Double, so the cell and the calculation agree.
                    DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                    _ValorReferencia = DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If

                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value)
                    _ValorReferenciaSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value
                End If

                _ValorReferenciaTipo = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferencia.Name).Value
                _ValorReferenciaTipoSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferenciaSFN.Name).Value
                Dim _Result As Tuple(Of Double, Double) = Nothing

                _Result = sVenc.GenerateProporcao(VencimentoBase, _TaxaCambio, _ValorReferencia, _ValorReferenciaTipo, objDTO._ValorAbonoOutraMoeda, SFN, objDTO._ValorSFNOutraMoeda, _ValorReferenciaSFN, _ValorReferenciaTipoSFN)

                ' Results are stored as formatted text with two decimals; later readers rely on
                ' IsNumeric to convert them back.
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item1)
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item2)
                _Processar = True
            Case dgtcmbTipoReferencia.Index
                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value)
                    _ValorReferencia = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value
                End If

                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value)
                    _ValorReferenciaSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value
                End If

                _ValorReferenciaTipo = DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                _ValorReferenciaTipoSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferenciaSFN.Name).Value
                Dim _Result As Tuple(Of Double, Double) = sVenc.GenerateProporcao(VencimentoBase, _TaxaCambio, _ValorReferencia, _ValorReferenciaTipo, objDTO._ValorAbonoOutraMoeda, SFN, objDTO._ValorSFNOutraMoeda, _ValorReferenciaSFN, _ValorReferenciaTipoSFN)

                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item1)
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item2)
                _Processar = True
            Case dgtValorReferenciaSFN.Index
                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value)
                    _ValorReferencia = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value
                End If

                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                    _ValorReferenciaSFN = DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If

                _ValorReferenciaTipo = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferencia.Name).Value
                _ValorReferenciaTipoSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferenciaSFN.Name).Value
                Dim _Result As Tuple(Of Double, Double) = Nothing

                _Result = sVenc.GenerateProporcao(VencimentoBase, _TaxaCambio, _ValorReferencia, _ValorReferenciaTipo, objDTO._ValorAbonoOutraMoeda, SFN, objDTO._ValorSFNOutraMoeda, _ValorReferenciaSFN, _ValorReferenciaTipoSFN)

                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item1)
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item2)
                _Processar = True
            Case dgtcmbTipoReferenciaSFN.Index
                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value)
                    _ValorReferencia = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferencia.Name).Value
                End If

                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value)
                    _ValorReferenciaSFN = DGVencimentos.Rows(e.RowIndex).Cells(dgtValorReferenciaSFN.Name).Value
                End If

                _ValorReferenciaTipo = DGVencimentos.Rows(e.RowIndex).Cells(dgtcmbTipoReferencia.Name).Value
                _ValorReferenciaTipoSFN = DGVencimentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                Dim _Result As Tuple(Of Double, Double) = sVenc.GenerateProporcao(VencimentoBase, _TaxaCambio, _ValorReferencia, _ValorReferenciaTipo, objDTO._ValorAbonoOutraMoeda, SFN, objDTO._ValorSFNOutraMoeda, _ValorReferenciaSFN, _ValorReferenciaTipoSFN)
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item1)
                DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item2)
                _Processar = True
            ' A hand-typed final amount is not recalculated. Both final values are read, and their
            ' euro equivalent must equal base plus SFN in euro rounded to two decimals.
            Case dgtVencimentoEuro.Index, dgtVencimentoMT.Index
                _Processar = True
                Dim _VEuro As Double = 0.0R
                Dim _VMT As Double = 0.0R
                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value)
                    _VEuro = DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Value
                End If

                If Trim(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value) <> "" AndAlso IsNumeric(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value) Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value = Utils.CDoublePontosParaVirgula(DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value)
                    _VMT = DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Value
                End If

                ' Example: base 1000 and SFN 50 give 1050.00; euro 800 plus other currency 6125 at
                ' rate 24.5 is 800 + 250 = 1050.00, so the check passes and the cells stay grey.
                If checkSomatorioValoresFinaisOK(InovarServices.GLOBAL_.UtilService.Arredonda(objDTO._VencimentoBase + objDTO._ValorSFNEuro, 2), _VEuro, _VMT, _TaxaCambio) = False Then
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoEuro.Name).Style.ForeColor = Color.Red
                    DGVencimentos.Rows(e.RowIndex).Cells(dgtVencimentoMT.Name).Style.ForeColor = Color.Red
                End If
        End Select

        ' Only handled columns reach here with _Processar set, so totals refresh and the form is
        ' marked as changed.
        If _Processar = True Then
            PreencheTotais(True)
        End If
    End Sub

    ''' <summary>
    ''' Converts the other-currency amount to euros by dividing by the rate (a zero rate adds
    ''' nothing), adds the euro amount, rounds to two decimals and compares exactly with VencBase.
    ''' On a mismatch it shows both figures and returns False.
    ''' </summary>
    Private Function checkSomatorioValoresFinaisOK(ByVal VencBase As Double, ByVal VEuro As Double, ByVal VMT As Double, ByVal TaxaCambio As Double) As Boolean
        Dim Euro As Double = 0.0R
        If TaxaCambio <> 0 Then Euro = (VMT / TaxaCambio)
        Dim _Euro As Double = InovarServices.GLOBAL_.UtilService.Arredonda(VEuro + Euro, 2)
        If VencBase <> _Euro Then
            Utils.MostraMessageBox("Validação", "O Valor Final de " & _Euro & "€ é diferente de " & VencBase & "€ ")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' With unsaved changes the close is cancelled first and only goes ahead if the user answers
    ''' Yes. Answering No leaves the form open with its edits.
    ''' </summary>
    Private Sub JProcessaMultiMoeda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _FezAlteracoes = True Then
            e.Cancel = True
            Dim objMessage As New MyYesOrNoMessageBox() With {
             .TituloMensagem = "Horários",
             .ConteudoMensagem = "Atenção!" & vbCrLf &
                    "Existem alterações por gravar." & vbCrLf & vbCrLf &
                    " - Pretende continuar?"
             }
            AddHandler objMessage.BotaoSimClicked, AddressOf FechaJanela
            objMessage.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The flag is cleared first so closing does not run the unsaved-changes prompt again.
    ''' </summary>
    Private Sub FechaJanela()
        _FezAlteracoes = False
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The save button is the control flagged when dirty, and only the grid is watched for changes.
    ''' </summary>
    Private Sub JProcessaMultiMoeda_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGVencimentos})
    End Sub

    ''' <summary>
    ''' Exports the visible rows to a downloadable spreadsheet, with every column as text. Values
    ''' come from each row's Tag object, not the cells, so edits not yet copied by a save are not
    ''' included; with the filter on, only the filtered rows are exported.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor

        Dim dt As New DataTable
        dt.Columns.Add("Processo", GetType(System.String))
        dt.Columns.Add("Nome", GetType(System.String))
        dt.Columns.Add("Docente", GetType(System.String))
        dt.Columns.Add("Vencimento €", GetType(System.String))
        ' Currency-specific headers reuse the school's currency code, matching the grid headers
        ' set in PopulateForm.
        dt.Columns.Add("Abonos " & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(System.String))
        dt.Columns.Add("Descontos " & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(System.String))

        dt.Columns.Add("Valor Proporcao €", GetType(System.String))
        dt.Columns.Add("Tipo Proporcao €", GetType(System.String))

        dt.Columns.Add("SFN €", GetType(System.String))
        dt.Columns.Add("SFN " & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(System.String))

        dt.Columns.Add("Valor Proporcao SFN €", GetType(System.String))
        dt.Columns.Add("Tipo Proporcao SFN €", GetType(System.String))

        dt.Columns.Add("Vencimento Final €", GetType(System.String))
        dt.Columns.Add("Vencimento Final " & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(System.String))

        dt.AcceptChanges()
        For Each row As DataGridViewRow In DGVencimentos.Rows
            Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = row.Tag
            dt.Rows.Add(objDTO._Processo, objDTO._NomeFuncionario, If(objDTO._Docente = True, "S", "N"),
                        CStr(objDTO._VencimentoBase), CStr(objDTO._ValorAbonoOutraMoeda), CStr(objDTO._ValorDescontoOutraMoeda),
                        CStr(objDTO._ValorReferencia), objDTO._ValorReferenciaTipo,
                        CStr(objDTO._ValorSFNEuro), CStr(objDTO._ValorSFNOutraMoeda),
                        CStr(objDTO._ValorReferenciaSFN), objDTO._ValorReferenciaTipoSFN,
                        CStr(objDTO._ValorVencimentoEuro), CStr(objDTO._ValorVencimentoOutraMoeda))
        Next

        dt.AcceptChanges()
        SendFile(dt.ExportToNewByteArrayExcel, "Vencimentos_€_MT.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Bulk recalculation runs only after the user confirms.
    ''' </summary>
    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        Dim objMessage As New MyYesOrNoMessageBox() With {
         .TituloMensagem = "Vencimentos",
         .ConteudoMensagem = "Processar Valores ?"
         }
        AddHandler objMessage.BotaoSimClicked, AddressOf ProcessaValores
        objMessage.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recalculates every visible row with the current rate, the same way CellEndEdit does for one
    ''' row, but reads the reference cells as they are without normalising separators. All final
    ''' cells go back to grey, totals are marked as changed, and the dirty tracker enters edit mode
    ''' so the save button is flagged.
    ''' </summary>
    Private Sub ProcessaValores()
        Me.Cursor = Cursors.WaitCursor

        Dim _TaxaCambio As Double = 0.0R
        ' A blank or non-numeric rate becomes 0 for every row.
        If Trim(txtCambio.Text) <> "" AndAlso IsNumeric(txtCambio.Text) Then _TaxaCambio = txtCambio.Text

        For Each row As DataGridViewRow In DGVencimentos.Rows
            Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = row.Tag
            Dim _ValorReferencia As Double = 0.0R
            Dim _ValorReferenciaTipo As String = ""
            Dim _TaxaCambioAux As Double = _TaxaCambio
            Dim _ValorReferenciaSFN As Double = 0.0R
            Dim _ValorReferenciaTipoSFN As String = ""

            Dim VencimentoBase As Double = objDTO._ValorVencBaseEuro
            Dim SFN As Double = objDTO._ValorSFNEuro

            If Trim(row.Cells(dgtValorReferencia.Name).Value) <> "" AndAlso IsNumeric(row.Cells(dgtValorReferencia.Name).Value) Then
                _ValorReferencia = row.Cells(dgtValorReferencia.Name).Value
            End If
            If Trim(row.Cells(dgtValorReferenciaSFN.Name).Value) <> "" AndAlso IsNumeric(row.Cells(dgtValorReferenciaSFN.Name).Value) Then
                _ValorReferenciaSFN = row.Cells(dgtValorReferenciaSFN.Name).Value
            End If
            _ValorReferenciaTipo = row.Cells(dgtcmbTipoReferencia.Name).Value
            _ValorReferenciaTipoSFN = row.Cells(dgtcmbTipoReferenciaSFN.Name).Value
            ' A zero reference or a missing type is passed straight through; how that is handled
            ' is up to GenerateProporcao.
            Dim _Result As Tuple(Of Double, Double) = sVenc.GenerateProporcao(VencimentoBase, _TaxaCambioAux, _ValorReferencia, _ValorReferenciaTipo, objDTO._ValorAbonoOutraMoeda, SFN, objDTO._ValorSFNOutraMoeda, _ValorReferenciaSFN, _ValorReferenciaTipoSFN)
            row.Cells(dgtVencimentoEuro.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item1)
            row.Cells(dgtVencimentoMT.Name).Value = Utils.FormatarTexto2CasaDecimais(_Result.Item2)
            row.Cells(dgtVencimentoEuro.Name).Style.ForeColor = Color.Gray
            row.Cells(dgtVencimentoMT.Name).Style.ForeColor = Color.Gray
        Next

        PreencheTotais(True)
        'ha alterações por gravar
        dirtyWarning.IsInEditMode = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles between all lines and only lines whose stored base differs from the current one,
    ''' with the button's Tag holding the state. A Tag of "1" switches to the filtered view and
    ''' stores "0"; any other value, including unset, shows all lines and stores "1".
    ''' </summary>
    Private Sub btDiferencaVenc_Click(sender As Object, e As EventArgs) Handles btDiferencaVenc.Click
        If CStr(btDiferencaVenc.Tag) = "1" Then
            'mostra só as diferencas
            btDiferencaVenc.Tag = "0"
            Dim l = _Dto._LinhasVencimento.Where(Function(x) x._VencimentoBase <> x._VencimentoBaseAtual).ToList()
            FillLista(l)
        Else
            btDiferencaVenc.Tag = "1"
            FillLista(_Dto._LinhasVencimento)
        End If
    End Sub

    ''' <summary>
    ''' Deletion needs a selected row, a line already saved (non-zero key) and a base salary
    ''' difference; the actual delete waits for the Yes button.
    ''' </summary>
    Private Sub btApagarRegisto_Click(sender As Object, e As EventArgs) Handles btApagarRegisto.Click
        If DGVencimentos.CurrentRow Is Nothing Then Exit Sub
        Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = DGVencimentos.CurrentRow.Tag
        If objDTO._PKMultiMoedaVecimentoLinha = 0 Then Exit Sub

        If objDTO._VencimentoBase = objDTO._VencimentoBaseAtual Then
            Utils.MostraMessageBox("Apagar", "Só é possivel apagar registos com diferenças")
            Exit Sub
        End If

        Dim objMessage As New MyYesOrNoMessageBox() With {
             .TituloMensagem = "Apagar",
             .ConteudoMensagem = "Apagar registo do(a) '" & objDTO._NomeFuncionario & "' ?"
         }
        AddHandler objMessage.BotaoSimClicked, AddressOf ApagaRegisto
        objMessage.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on confirmation and reads CurrentRow again at that moment. After deleting, the
    ''' differences flag is reset before reloading, so FillLista can set it again from fresh data
    ''' and the filter button hides when no differences remain.
    ''' </summary>
    Private Sub ApagaRegisto()
        Me.Cursor = Cursors.WaitCursor
        Dim objDTO As InovarServices.DALDTOsPESSOAL.DTOMultiMoedaLinha = DGVencimentos.CurrentRow.Tag
        sVenc.DeleteLinhaVencimentoMultiMoeda(objDTO._PKMultiMoedaVecimentoLinha, UserHelper.LogUtilizadorIP)

        _TemDiferencasVencimento = False

        _Dto = sVenc.GetVencimentoMultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes, True, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaDescricaoMoeda, UserHelper.EscolaPortuguesaSaoTomePrincipe)
        FillLista(_Dto._LinhasVencimento)

        btDiferencaVenc.Visible = _TemDiferencasVencimento

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Downloads the month's sent-data table from the service as a spreadsheet. An empty table
    ''' restores the cursor, shows a notice and stops before any file is sent.
    ''' </summary>
    Private Sub btPrimavera_Click(sender As Object, e As EventArgs) Handles btPrimavera.Click
        Me.Cursor = Cursors.WaitCursor

        Dim _Service As New PrimaveraService
        Dim _Table As DataTable = _Service.GetDadosEnviadosPrimaveraParaExcel(_Ano, _Mes)

        If _Table.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Aviso", "Não existem dados")
            Exit Sub
        End If

        SendFile(_Table.ExportToNewByteArrayExcel, "DadosPrimavera.xls", DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub

End Class

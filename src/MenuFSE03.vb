' Edits one month of per-person cost records for the _FKEixo key within the current school year,
' and saves, recalculates or exports them through PessoalReactService. PopulateForm must run
' first. It fixes the start year and fills the grid combos and a twelve-month selector, but loads
' no data. Choosing a month triggers PreencheGrid, which loads the records, tags each grid row
' with its DTO and refreshes the total and log. Cell edits recompute the derived cost columns, and
' saving writes the edited cells back into the tagged DTOs. Export builds a spreadsheet over
' months chosen in a dialog that uses the same month table.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_

Public Class MenuFSE03
    Inherits UserControlBase

    ''' <summary>
    ''' Single service instance used for every load, save, delete and log query in this control.
    ''' </summary>
    Dim sP As New InovarServices.Pessoal.PessoalReactService()
    ''' <summary>
    ''' True while PopulateForm fills controls, so the month combo's SelectedValueChanged handler
    ''' does not load the grid during setup.
    ''' </summary>
    Private Inicio As Boolean = True
    Dim dirtyWarning As New WarningOnDirty()
    ''' <summary>
    ''' Records from the last PreencheGrid load; each grid row's Tag points to one of these objects,
    ''' so btnGravar_Click edits them in place before saving.
    ''' </summary>
    Dim _LFunc As New List(Of DTOReactFSE03)
    ''' <summary>
    ''' Start year of the school year; September to December use it, January to August use it plus
    ''' one.
    ''' </summary>
    Dim _AnoLetivo As Integer = 0
    Dim _FKEixo As Integer = 0
    Dim _NomeEixo As String
    ''' <summary>
    ''' Month table with IDs of the form year##month; the export dialog receives this same table, so
    ''' its choices match the combo.
    ''' </summary>
    Dim _DTMeses As New DataTable

    ''' <summary>
    ''' Resets and refills the control for one key. Warnings are off during the fill so programmatic
    ''' changes don't mark the form dirty, and Inicio blocks month-change loading until the end. The
    ''' grid stays empty until the user picks a month.
    ''' </summary>
    Public Sub PopulateForm(FKEixo As Integer, NomeEixo As String)
        Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        'Valores de inicialização
        _AnoLetivo = CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4))
        _FKEixo = FKEixo
        _NomeEixo = NomeEixo
        Inicio = True
        'Reset UIS
        lbLog.Text = ""
        DGPessoal.Clear()
        'Preencher dados
        PreencheCombosGrid()
        PreencheComboMeses()
        dirtyWarning.SetWarningsToEnableTo(True)
        Inicio = False

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds twelve months from September of the start year to August of the next. With start year
    ''' 2023 the first ID is "2023##9" shown as "Setembro/2023", and the last is "2024##8".
    ''' </summary>
    Private Sub PreencheComboMeses()
        'Tabela temporária
        _DTMeses = New DataTable
        _DTMeses.Columns.Add("ID", GetType(String))
        _DTMeses.Columns.Add("Value", GetType(String))
        _DTMeses.AcceptChanges()

        _DTMeses.Rows.Add(_AnoLetivo & "##9", "Setembro/" & _AnoLetivo)
        _DTMeses.Rows.Add(_AnoLetivo & "##10", "Outubro/" & _AnoLetivo)
        _DTMeses.Rows.Add(_AnoLetivo & "##11", "Novembro/" & _AnoLetivo)
        _DTMeses.Rows.Add(_AnoLetivo & "##12", "Dezembro/" & _AnoLetivo)
        ' + binds tighter than &, so _AnoLetivo + 1 is added before concatenation and the ID reads
        ' e.g. "2024##1".
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##1", "Janeiro/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##2", "Fevereiro/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##3", "Março/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##4", "Abril/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##5", "Maio/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##6", "Junho/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##7", "Julho/" & _AnoLetivo + 1)
        _DTMeses.Rows.Add(_AnoLetivo + 1 & "##8", "Agosto/" & _AnoLetivo + 1)

        _DTMeses.AcceptChanges()
        'Na grid
        cmbAnoMes.Tag = "00##00"
        Gui.FillCombo(cmbAnoMes, _DTMeses, "Value", "ID")
        ' No month is preselected, so PreencheGrid and the save button both do nothing until one
        ' is chosen.
        cmbAnoMes.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Fills the grid's three combo columns. Account IDs are the service tuple's first item,
    ''' displayed together with its second and third items as "Item1 » Item2 (Item3)".
    ''' </summary>
    Private Sub PreencheCombosGrid()
        'Contabilidade
        Dim tbContas As New DataTable
        tbContas.Columns.Add("ID", GetType(String))
        tbContas.Columns.Add("Value", GetType(String))
        tbContas.AcceptChanges()
        For Each tup In sP.GetContasContabReact
            tbContas.Rows.Add(tup.Item1, tup.Item1 & " » " & tup.Item2 & " (" & tup.Item3 & ")")
        Next

        Gui.FillCombo(dgtCmbConta, tbContas, "Value", "ID")

        'Tipo documento - Despesa

        Dim tbTipoDoc As New DataTable
        tbTipoDoc.Columns.Add("ID", GetType(String))
        tbTipoDoc.Columns.Add("Value", GetType(String))
        tbTipoDoc.AcceptChanges()
        ' Only one document type is offered, with identical ID and display text, so the value kept
        ' in the cell is the full label.
        tbTipoDoc.Rows.Add("R - Recibo", "R - Recibo")

        Gui.FillCombo(dgtCmbTipoDocumento, tbTipoDoc, "Value", "ID")

        'Tipo documento - Pagamento

        Dim tbTipoPag As New DataTable
        tbTipoPag.Columns.Add("ID", GetType(String))
        tbTipoPag.Columns.Add("Value", GetType(String))
        tbTipoPag.AcceptChanges()
        tbTipoPag.Rows.Add("TB - Transferência Bancária", "TB - Transferência Bancária")

        Gui.FillCombo(dgtCmbTipoPagamento, tbTipoPag, "Value", "ID")
    End Sub

    ''' <summary>
    ''' Splits the selected "year##month" ID into (year, month), e.g. "2024##3" gives (2024, 3). A
    ''' month must be selected; PreencheLOG is reached only through PreencheGrid, which checks this
    ''' first.
    ''' </summary>
    Private Function GetAnoMes() As Tuple(Of Integer, Integer)
        Dim value As String = CStr(cmbAnoMes.SelectedValue)
        Dim partesMes() As String = Split(value, "##")
        Return Tuple.Create(CInt(partesMes(0)), CInt(partesMes(1)))
    End Function

    ''' <summary>
    ''' Reloads the selected month. It clears the grid, adds one row per record in the grid's column
    ''' order, stores the DTO in the row Tag, then refreshes the total and log.
    ''' </summary>
    Private Sub PreencheGrid()
        If cmbAnoMes.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor


        DGPessoal.Clear()
        'Get Dados
        Dim tup = GetAnoMes()
        ' Arguments are key, year, month, start year and a fixed 1; the export uses the same call
        ' per month.
        _LFunc = sP.GetPessoalReactFSE03(_FKEixo, tup.Item1, tup.Item2, _AnoLetivo, 1)

        For Each oPess In _LFunc
            DGPessoal.Rows.Add(oPess._Nome, oPess._Vencimento, oPess._TaxaSSCGA, oPess._ValorSSCGA, oPess._SubRefeicaoDia, oPess._SubRefeicaoNumDias, oPess._SubRefeicaoTotal, oPess._HorasVencimento, oPess._CHPOPH, oPess._HorasMensais, oPess._TotalImputado, oPess._Tipo, oPess._ContaContabGeral, oPess._NumLancContabGeral, oPess._NDocComprovDespesa, oPess._DataDocComprovDespesa, oPess._TipoDocDespesa, oPess._NDocComprovPagamento, oPess._DataComprovPagamento, oPess._TipoDocPagamento)
            Dim drParcial As DataGridViewRow = DGPessoal.LastRow
            drParcial.Tag = oPess
            ' A non-blank link error colours the account cell orange-red and shows the message as
            ' its tooltip.
            If Trim(oPess._ErroLigacaoContabilidade) <> "" Then
                drParcial.Cells(dgtCmbConta.Name).Style.BackColor = Color.OrangeRed
                drParcial.Cells(dgtCmbConta.Name).ToolTipText = oPess._ErroLigacaoContabilidade
            End If
        Next
        ' Recalculate is offered only when at least one record has a key above zero; an empty
        ' month hides it.
        If _LFunc.Count > 0 AndAlso _LFunc.Exists(Function(x) x._PKPessoalReactFSE03 > 0) Then
            btRecalcular.Visible = True
        Else
            btRecalcular.Visible = False
        End If
        PreencheTotais()
        PreencheLOG()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums the TotalImputado column over all rows, skipping non-numeric cells, and shows the sum
    ''' rounded to two decimals, e.g. 220.6 and 150 give 370.6.
    ''' </summary>
    Private Sub PreencheTotais()
        Cursor = Cursors.WaitCursor
        Dim tValor As Double = 0
        For Each dg As DataGridViewRow In DGPessoal.Rows
            If IsNumeric(dg.Cells(dgtTotalImputado.Name).Value) Then
                tValor += dg.Cells(dgtTotalImputado.Name).Value
            End If
        Next

        txtTotalTotal.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(tValor, 2))
        Cursor = Cursors.Default
    End Sub

    Private Sub PreencheLOG()
        Dim tupMes = GetAnoMes()
        ' The log is requested with year, month and key in that order, unlike the grid load, which
        ' puts the key first.
        lbLog.Text = sP.GetLogPessoalReactFSE03(tupMes.Item1, tupMes.Item2, _FKEixo)
    End Sub

    Private Sub MenuFSE03_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Makes the save button the dirty indicator and the grid the watched control; PopulateForm
        ' later turns warnings off and on around its fill.
        dirtyWarning.SetWarningControl(btnGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGPessoal})
    End Sub

    ''' <summary>
    ''' Copies edited cells back into each row's tagged DTO and saves the whole month. Numeric
    ''' fields are overwritten only when the cell holds a number, so a cleared or text cell keeps
    ''' the value loaded earlier. Type, account, dates and document types are copied as they are,
    ''' including empty values.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If cmbAnoMes.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim LGravar As New List(Of DTOReactFSE03)
        For Each dg As DataGridViewRow In DGPessoal.Rows
            Dim oGV As DTOReactFSE03 = dg.Tag
            If IsNumeric(dg.Cells(dgtVencimento.Name).Value) Then
                oGV._Vencimento = dg.Cells(dgtVencimento.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtTaxaSSCGA.Name).Value) Then
                oGV._TaxaSSCGA = dg.Cells(dgtTaxaSSCGA.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtValorSSCGA.Name).Value) Then
                oGV._ValorSSCGA = dg.Cells(dgtValorSSCGA.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtSubRefeicaoDia.Name).Value) Then
                oGV._SubRefeicaoDia = dg.Cells(dgtSubRefeicaoDia.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtSubRefeicaoNumDias.Name).Value) Then
                oGV._SubRefeicaoNumDias = dg.Cells(dgtSubRefeicaoNumDias.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtSubRefeicaoTotal.Name).Value) Then
                oGV._SubRefeicaoTotal = dg.Cells(dgtSubRefeicaoTotal.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtHorasVencimento.Name).Value) Then
                oGV._HorasVencimento = dg.Cells(dgtHorasVencimento.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtPOCH.Name).Value) Then
                oGV._CHPOPH = dg.Cells(dgtPOCH.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtHorasMensais.Name).Value) Then
                oGV._HorasMensais = dg.Cells(dgtHorasMensais.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtTotalImputado.Name).Value) Then
                oGV._TotalImputado = dg.Cells(dgtTotalImputado.Name).Value
            End If
            oGV._Tipo = dg.Cells(dgtTipo.Name).Value
            oGV._ContaContabGeral = dg.Cells(dgtCmbConta.Name).Value

            If IsNumeric(dg.Cells(dgtNumLanc.Name).Value) Then
                oGV._NumLancContabGeral = dg.Cells(dgtNumLanc.Name).Value
            End If
            If IsNumeric(dg.Cells(dgtNumDocDespesa.Name).Value) Then
                oGV._NDocComprovDespesa = dg.Cells(dgtNumDocDespesa.Name).Value
            End If

            oGV._DataDocComprovDespesa = dg.Cells(dgtDataDespesa.Name).Value
            oGV._TipoDocDespesa = dg.Cells(dgtCmbTipoDocumento.Name).Value

            If IsNumeric(dg.Cells(dgtNumDocPagamento.Name).Value) Then
                oGV._NDocComprovPagamento = dg.Cells(dgtNumDocPagamento.Name).Value
            End If

            oGV._DataComprovPagamento = dg.Cells(dgtDataPagamento.Name).Value
            oGV._TipoDocPagamento = dg.Cells(dgtCmbTipoPagamento.Name).Value

            LGravar.Add(oGV)
        Next
        Dim tupMes = GetAnoMes()
        ' Saves with the selected year and month plus the user/IP text, then reloads the grid from
        ' the service.
        sP.savePessoalReactFSE03(_FKEixo, tupMes.Item1, tupMes.Item2, LGravar, UserHelper.LogUtilizadorIP)
        PreencheGrid()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recomputes derived columns after a cell in an editable row is validated; events for row -1
    ''' and for read-only rows are ignored.
    ''' </summary>
    Private Sub DGPessoal_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellValidated
        If e.RowIndex <> -1 AndAlso Not DGPessoal.Rows(e.RowIndex).ReadOnly Then

            Dim dgR As DataGridViewRow = DGPessoal.Rows(e.RowIndex)

            Select Case e.ColumnIndex
                Case dgtNome.Index
                    Exit Sub
                ' Editing any of these six input columns passes all six through
                ' Utils.CDoublePontosParaVirgula and recomputes the four derived columns. Editing
                ' a derived column directly does not recompute them, and a later input edit
                ' overwrites it.
                Case dgtVencimento.Index, dgtTaxaSSCGA.Index, dgtSubRefeicaoDia.Index, dgtSubRefeicaoNumDias.Index, dgtHorasVencimento.Index, dgtHorasMensais.Index
                    If IsNumeric(dgR.Cells(dgtVencimento.Name).Value) Then
                        dgR.Cells(dgtVencimento.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtVencimento.Name).Value)
                    End If
                    If IsNumeric(dgR.Cells(dgtTaxaSSCGA.Name).Value) Then
                        dgR.Cells(dgtTaxaSSCGA.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtTaxaSSCGA.Name).Value)
                    End If
                    If IsNumeric(dgR.Cells(dgtSubRefeicaoDia.Name).Value) Then
                        dgR.Cells(dgtSubRefeicaoDia.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtSubRefeicaoDia.Name).Value)
                    End If
                    If IsNumeric(dgR.Cells(dgtSubRefeicaoNumDias.Name).Value) Then
                        dgR.Cells(dgtSubRefeicaoNumDias.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtSubRefeicaoNumDias.Name).Value)
                    End If
                    If IsNumeric(dgR.Cells(dgtHorasVencimento.Name).Value) Then
                        dgR.Cells(dgtHorasVencimento.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtHorasVencimento.Name).Value)
                    End If
                    If IsNumeric(dgR.Cells(dgtHorasMensais.Name).Value) Then
                        dgR.Cells(dgtHorasMensais.Name).Value = Utils.CDoublePontosParaVirgula(dgR.Cells(dgtHorasMensais.Name).Value)
                    End If
                    Dim vencimento As Double = 0
                    Dim taxa As Double = 0
                    Dim valor As Double = 0
                    If IsNumeric(dgR.Cells(dgtVencimento.Name).Value) Then
                        vencimento = dgR.Cells(dgtVencimento.Name).Value
                    End If
                    If IsNumeric(dgR.Cells(dgtTaxaSSCGA.Name).Value) Then
                        taxa = dgR.Cells(dgtTaxaSSCGA.Name).Value
                    End If
                    ' e.g. vencimento 1000 and taxa 23.75 give valor 1000 * 23.75 / 100 = 237.5.
                    valor = vencimento * taxa / 100
                    valor = Math.Round(valor, 2)
                    dgR.Cells(dgtValorSSCGA.Name).Value = valor

                    Dim dia As Double = 0
                    ' Declared Integer, so a fractional day count is rounded to a whole number
                    ' when read from the cell.
                    Dim num As Integer = 0
                    If IsNumeric(dgR.Cells(dgtSubRefeicaoDia.Name).Value) Then
                        dia = dgR.Cells(dgtSubRefeicaoDia.Name).Value
                    End If
                    If IsNumeric(dgR.Cells(dgtSubRefeicaoNumDias.Name).Value) Then
                        num = dgR.Cells(dgtSubRefeicaoNumDias.Name).Value
                    End If
                    ' e.g. 5 per day times 22 days gives 110.
                    Dim valorSub As Double = Math.Round(dia * num, 2)
                    dgR.Cells(dgtSubRefeicaoTotal.Name).Value = valorSub

                    Dim horas As Double = 0
                    If IsNumeric(dgR.Cells(dgtHorasVencimento.Name).Value) Then
                        horas = dgR.Cells(dgtHorasVencimento.Name).Value
                    End If
                    ' Weights vencimento plus valor by 14 and valorSub by 11, then divides by
                    ' horas * 48. For example, (1237.5 * 14 + 110 * 11) / (35 * 48) = 18535 / 1680
                    ' ≈ 11.03.
                    Dim valorPOCH As Double = Math.Round(((vencimento + valor) * 14 + valorSub * 11) / (horas * 48), 2) '12 x 4 semanas
                    ' Double division by zero hours gives infinity or NaN instead of an exception.
                    ' This guard forces 0 when hours are zero or the three amounts add to zero.
                    If (vencimento + valor + valorSub = 0) Or (horas = 0) Then
                        valorPOCH = 0
                    End If
                    dgR.Cells(dgtPOCH.Name).Value = Math.Round(valorPOCH, 2)
                    Dim HorasMensais As Double = 0
                    If IsNumeric(dgR.Cells(dgtHorasMensais.Name).Value) Then
                        HorasMensais = dgR.Cells(dgtHorasMensais.Name).Value
                    End If
                    ' Hourly cost times monthly hours, e.g. 11.03 * 20 = 220.6.
                    dgR.Cells(dgtTotalImputado.Name).Value = Math.Round(valorPOCH * CDbl(HorasMensais), 2)
                ' Date text without a dash and at least eight characters long is rebuilt from its
                ' first two, next two and last four characters joined by dashes, e.g. "01092023"
                ' becomes "01-09-2023". Text that already has a dash, or is shorter, is left
                ' unchanged.
                Case dgtDataDespesa.Index, dgtDataPagamento.Index
                    Dim txtD As String = DGPessoal.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
                    If Trim(txtD) <> "" Then
                        If txtD.Contains("-") Then
                            Exit Sub
                        Else
                            If Len(txtD) >= 8 Then
                                DGPessoal.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Strings.Left(txtD, 2) + "-" + Mid(txtD, 3, 2) + "-" + Strings.Right(txtD, 4)
                            End If
                        End If
                    End If

            End Select
            ' Runs for every validated column except the name column and dash-containing dates,
            ' which exit earlier.
            PreencheTotais()
        End If
    End Sub

    ''' <summary>
    ''' Opens the month-choice dialog with the same month table; when the dialog raises
    ''' PodeImprimir, GeraExcel runs with the chosen rows.
    ''' </summary>
    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        Dim jExcel As New JExportaExcelFSE03
        AddHandler jExcel.PodeImprimir, AddressOf GeraExcel
        jExcel.PopulateForm(_DTMeses, _FKEixo)
        jExcel.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds one export row per record with a non-zero key for each chosen month, fills the hour
    ''' columns from the matching staff record, and sends the table as an .xls download.
    ''' </summary>
    Private Sub GeraExcel(LMeses As List(Of DataRow))
        Cursor = Cursors.WaitCursor
        Dim tbExport As New DataTable
        tbExport.Columns.Add("Mes", GetType(String))
        tbExport.Columns.Add("Cod UO", GetType(String))
        tbExport.Columns.Add("Nome UO", GetType(String))
        tbExport.Columns.Add("NIF", GetType(String))
        tbExport.Columns.Add("Nome", GetType(String))
        tbExport.Columns.Add("Cartao Cidadao", GetType(String))
        tbExport.Columns.Add("CGA/NISS", GetType(String))
        tbExport.Columns.Add("Perfil Profissional", GetType(String))
        tbExport.Columns.Add("Indice Vencimento", GetType(String))
        tbExport.Columns.Add("Vencimento Mensal", GetType(String))
        tbExport.Columns.Add("SSCGA Taxa", GetType(String))
        tbExport.Columns.Add("SSCGA Valor", GetType(String))
        tbExport.Columns.Add("Subsidio Refeicao", GetType(String))
        tbExport.Columns.Add("Horas Semanais", GetType(String))
        tbExport.Columns.Add("Custo Hora", GetType(String))
        tbExport.Columns.Add("Custo Mes", GetType(String))
        tbExport.Columns.Add("Credito Horario Atribuido", GetType(String))
        tbExport.Columns.Add("Horas Dadas CH", GetType(String))
        tbExport.Columns.Add("Valor Total Documento", GetType(String))
        tbExport.Columns.Add("Valor a Imputar", GetType(String))
        tbExport.Columns.Add("Nº Conta Contab Geral", GetType(String))
        tbExport.Columns.Add("Nº Lancamento Contab Geral", GetType(String))
        tbExport.Columns.Add("Nº Doc Comprov Despesa", GetType(String))
        tbExport.Columns.Add("Data Doc Comprov Despesa", GetType(String))
        tbExport.Columns.Add("Tipo Documento Despesa", GetType(String))
        tbExport.Columns.Add("Nº Doc Comprovativo Pagamento", GetType(String))
        tbExport.Columns.Add("Data Comprovativo Pagamento", GetType(String))
        tbExport.Columns.Add("Tipo Documento Pagamento", GetType(String))
        tbExport.Columns.Add("Upload Recibo", GetType(String))
        tbExport.Columns.Add("Upload Comprovativo Pagamento", GetType(String))

        tbExport.AcceptChanges()
        Dim CodEscMISI = UserHelper.EscolaCodigoEscolaMISI
        Dim NomeEsc = UserHelper.EscolaNomeEscola
        ' Staff hour records are loaded once for the start year and reused for every month.
        Dim LPessoalReact = sP.GetPessoalReact(_AnoLetivo, _FKEixo, False)
        For Each mes In LMeses
            Dim partesMes() As String = Split(mes("ID"), "##")
            ' meso receives the year part of the ID and anoo the month part. They are passed in
            ' that order to the same load the grid uses, and anoo selects the month's hour field
            ' below.
            Dim meso As Integer = partesMes(0)
            Dim anoo As Integer = partesMes(1)
            Dim LValoresMes As List(Of DTOReactFSE03) = sP.GetPessoalReactFSE03(_FKEixo, meso, anoo, _AnoLetivo, 1)
            For Each oDataMValor In LValoresMes
                If oDataMValor._PKPessoalReactFSE03 <> 0 Then
                    Dim horasAt As Double = 0
                    Dim horasDadas As Double = 0
                    Dim oPessoal As DTOPessoalReact = LPessoalReact.FirstOrDefault(Function(x) x._FKPessoal = oDataMValor._FKPessoal)
                    ' When no staff record matches the person, both hour columns stay 0.
                    If oPessoal IsNot Nothing Then
                        horasAt = oPessoal._TotalHoras
                        Select Case anoo
                            Case 1
                                horasDadas = oPessoal._Janeiro
                            Case 2
                                horasDadas = oPessoal._Fevereiro
                            Case 3
                                horasDadas = oPessoal._Marco
                            Case 4
                                horasDadas = oPessoal._Abril
                            Case 5
                                horasDadas = oPessoal._Maio
                            Case 6
                                horasDadas = oPessoal._Junho
                            Case 7
                                horasDadas = oPessoal._Julho
                            Case 8
                                horasDadas = oPessoal._Agosto
                            Case 9
                                horasDadas = oPessoal._Setembro
                            Case 10
                                horasDadas = oPessoal._Outubro
                            Case 11
                                horasDadas = oPessoal._Novembro
                            Case 12
                                horasDadas = oPessoal._Dezembro
                        End Select
                    End If
                    Dim ValorTotalDoc As Double = 0
                    ' Adds two twelfths of the salary and the meal-subsidy total, e.g. 1000 and
                    ' 110 give 1000 + 83.333 + 83.333 + 110 = 1276.67.
                    ValorTotalDoc = UtilService.Arredonda(oDataMValor._Vencimento + (oDataMValor._Vencimento / 12) + (oDataMValor._Vencimento / 12) + oDataMValor._SubRefeicaoTotal, 2)

                    ' Values are positional: ValorTotalDoc fills "Custo Mes",
                    ' _TotalReceberVencimento fills "Valor Total Documento", and the two upload
                    ' columns are left blank.
                    tbExport.Rows.Add(CStr(mes("Value")), CodEscMISI, NomeEsc, oDataMValor._NIF, oDataMValor._Nome, oDataMValor._NumeroCC, oDataMValor._NISS, If(oDataMValor._Docente, "Docente", "Técnico"), oDataMValor._IndiceVencimento, oDataMValor._Vencimento, oDataMValor._TaxaSSCGA, oDataMValor._ValorSSCGA,
                                   oDataMValor._SubRefeicaoTotal, oDataMValor._HorasVencimento, oDataMValor._CHPOPH, ValorTotalDoc, horasAt, horasDadas, oDataMValor._TotalReceberVencimento, oDataMValor._TotalImputado, oDataMValor._ContaContabGeral, oDataMValor._NumLancContabGeral,
                                   oDataMValor._NDocComprovDespesa, oDataMValor._DataDocComprovDespesa, oDataMValor._TipoDocDespesa, oDataMValor._NDocComprovPagamento, oDataMValor._DataComprovPagamento, oDataMValor._TipoDocPagamento, "", "")

                End If
            Next
        Next
        ' e.g. school code C, key name "A B" and year text "2023/2024" give "C_A_B_2023_2024.xls".
        Dim NomeFicheiro As String = CodEscMISI & "_" & Replace(_NomeEixo, " ", "_") & "_" & Replace(UserHelper.AnoLectivoTexto, "/", "_") & ".xls"
        SendFile(tbExport.ExportToNewByteArrayExcel, NomeFicheiro, DownloadContentType.xls)
        Cursor = Cursors.Default
    End Sub

    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAnoMes.SelectedValueChanged
        ' Loads only after setup, with a selection, and when the value differs from the last
        ' loaded one kept in Tag. The Tag is updated first, so picking the same month again does
        ' not reload.
        If Not Inicio AndAlso cmbAnoMes.SelectedItem IsNot Nothing AndAlso CStr(cmbAnoMes.Tag) <> CStr(cmbAnoMes.SelectedValue) Then
            cmbAnoMes.Tag = CStr(cmbAnoMes.SelectedValue)
            PreencheGrid()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation; Recalcula runs only when the Yes button event fires.
    ''' </summary>
    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        Dim msg As String = "Atenção!" & vbNewLine & "Ao recalcular os dados serão eliminados." & vbNewLine & vbNewLine & " - Pretende continuar?"
        Dim yesOrNoMsgb As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = msg}
        AddHandler yesOrNoMsgb.BotaoSimClicked, AddressOf Recalcula
        yesOrNoMsgb.ShowDialog()

    End Sub
    ''' <summary>
    ''' Deletes the selected month's records for the key with an audit text, then reloads the grid
    ''' from the service.
    ''' </summary>
    Private Sub Recalcula()
        Cursor = Cursors.WaitCursor
        Dim tupMes = GetAnoMes()
        ' The audit text is cut to at most 200 characters.
        Dim msgg As String = Strings.Left("RECALC.-" & UserHelper.LogUtilizadorIP, 200)
        sP.DeletePessoalReactFS03(_FKEixo, tupMes.Item1, tupMes.Item2, msgg)
        PreencheGrid()
        Cursor = Cursors.Default
    End Sub

End Class

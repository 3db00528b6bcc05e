' Lets a user view and edit, for each staff record, the hours assigned to three FF codes and the
' base pay derived from them, then save the changed records through TempoServicoService.
' PopulateForm loads the records into ListaTodos, and FillLista draws a list into the grid with
' each row's Tag holding its DTO; the two checkboxes redraw the grid from ListaTodos. Editing an
' hours cell recomputes that row's pay with CalculaValorVenc and refreshes the totals, which turns
' the save button red and sets _FezAlteracoes, and that flag blocks closing until the user
' confirms. GravaAlteracoes compares the grid against the tagged DTOs, validates each changed row
' and saves the accepted ones in one call. The bulk move and merge of hours between codes run as
' progress-bar tasks: the dialog parameters are copied into _FFDe, _FFPara and _AnoAtivo before
' the task starts, and MostraResultados runs when it finishes.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarMais.Recaptcha
Imports InovarMais.Core.Web
Public Class JConfigHorasFFRegistoBio
    Inherits FormBase

    ''' <summary>
    ''' Service used both to load the records in PopulateForm and to save them in GravaAlteracoes.
    ''' </summary>
    Private sTempoS As New InovarServices.Pessoal.TempoServicoService()
    ''' <summary>
    ''' Unfiltered result of the last PopulateForm. The filters rebuild the grid from these same
    ''' objects, whose hour fields change only when GravaAlteracoes accepts a row, so a rebuild
    ''' shows the last accepted values.
    ''' </summary>
    Private ListaTodos As New List(Of DALDTOsPESSOAL.DTORegistoBiograficoHorasFF)
    ''' <summary>
    ''' Set by PreencheTotais(True) and cleared only by an error-free save or by confirming the
    ''' close. While it is True, FormClosing cancels the close.
    ''' </summary>
    Private _FezAlteracoes As Boolean = False
    Private dirtyWarning As New WarningOnDirty()
    ''' <summary>
    ''' Exception text collected by the background tasks. A non-blank value makes MostraResultados
    ''' show it instead of recomputing the totals.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Progress window for the current bulk task. A new one is created on each run.
    ''' </summary>
    Private PBar As TaskBarEx.FrmProgressBar

    ''' <summary>
    ''' Source and target FF codes and the civil year are copied here before RunTask, so AlteraHoras
    ''' and PassaHoras read them without parameters.
    ''' </summary>
    Private _FFDe As Integer = 0
    Private _FFPara As Integer = 0
    Private _AnoAtivo As Integer = 0

    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise the save runs only if the user answers Yes.
    ''' </summary>
    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        If DGListaProfessores.Rows.Count <> 0 Then
            Dim mBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Horários", .ConteudoMensagem = "Gravar Alterações ?"}
            AddHandler mBox.BotaoSimClicked, AddressOf GravaAlteracoes
            mBox.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the three hours cells of each row and compares them with the DTO in the row's Tag. A
    ''' row whose hours all match is skipped. A changed row is rejected if its total is zero or
    ''' above HorarioCompleto. With HorarioCompleto 22, the hours 10, 8 and 6 (total 24) are
    ''' rejected and the hours 10, 8 and 4 (total 22) are accepted. Accepted rows are written back
    ''' into their DTOs and then saved in one service call.
    ''' </summary>
    Private Sub GravaAlteracoes()
        Dim ListaParaGravar As New List(Of DALDTOsPESSOAL.DTORegistoBiograficoHorasFF)
        Dim ListaErros As New List(Of String)
        Cursor = Cursors.WaitCursor
        For Each DGRow As DataGridViewRow In DGListaProfessores.Rows
            Dim mRegisto As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF = DGRow.Tag
            ' Starting at zero makes a blank or non-numeric cell count as zero hours.
            Dim _Horas111 As Integer = 0
            Dim _Horas123 As Integer = 0
            Dim _Horas242 As Integer = 0

            If IsNumeric(DGRow.Cells(dgtHorasFF111.Name).Value) Then
                _Horas111 += CInt(DGRow.Cells(dgtHorasFF111.Name).Value)
            End If
            If IsNumeric(DGRow.Cells(dgtHorasFF123.Name).Value) Then
                _Horas123 += CInt(DGRow.Cells(dgtHorasFF123.Name).Value)
            End If
            If IsNumeric(DGRow.Cells(dgtHorasFF242.Name).Value) Then
                _Horas242 += CInt(DGRow.Cells(dgtHorasFF242.Name).Value)
            End If
            ' The validation below applies only to changed rows, so an unchanged row with invalid
            ' totals is never reported.
            If _Horas111 <> mRegisto._FF111Horas OrElse _Horas123 <> mRegisto._FF123Horas OrElse _Horas242 <> mRegisto._FF242Horas Then
                If _Horas111 + _Horas123 + _Horas242 = 0 Then
                    ListaErros.Add(mRegisto._Nome & " (Total de Horas Zero)")
                ElseIf _Horas111 + _Horas123 + _Horas242 > mRegisto._HorarioCompleto Then
                    ListaErros.Add(mRegisto._Nome & " (Total de Horas superior ao Horario Completo)")
                Else
                    ' Updates the DTO in place. The same object sits in ListaTodos and in the
                    ' row's Tag, so later comparisons and filter redraws see the new values.
                    mRegisto._FF111Horas = _Horas111
                    mRegisto._FF123Horas = _Horas123
                    mRegisto._FF242Horas = _Horas242
                    ' Pay is recomputed from the hours here rather than read from the grid's pay
                    ' cells.
                    mRegisto._FF111VencBase = CalculaValorVenc(mRegisto._Indice, _Horas111, mRegisto._HorarioCompleto, mRegisto._VencimentoBase)
                    mRegisto._FF123VencBase = CalculaValorVenc(mRegisto._Indice, _Horas123, mRegisto._HorarioCompleto, mRegisto._VencimentoBase)
                    mRegisto._FF242VencBase = CalculaValorVenc(mRegisto._Indice, _Horas242, mRegisto._HorarioCompleto, mRegisto._VencimentoBase)
                    ListaParaGravar.Add(mRegisto)
                End If
            End If
        Next

        ' The service is called only when at least one row was accepted.
        If ListaParaGravar.Count <> 0 Then
            sTempoS.UpdateHorasFFRegistoBiografico(ListaParaGravar, UserHelper.LogUtilizadorIP)
        End If
        Cursor = Cursors.Default
        ' If any row was rejected, the flag and the red button stay set, even though the accepted
        ' rows were already saved.
        If ListaErros.Count <> 0 Then
            Dim strErro As String = "Não foram atualizados os seguintes registos :"
            strErro += vbCrLf & vbCrLf
            For contaerro As Integer = 0 To ListaErros.Count - 1
                strErro += ListaErros(contaerro) & vbCrLf
            Next
            OpenPopupErrosProgressBar(strErro, "ERROS")
        Else
            _FezAlteracoes = False
            BtGravar.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the given list, one row per DTO, with the cells in column order. Each
    ''' row's Tag is the DTO itself, and that Tag is what the save, edit, export and bulk routines
    ''' use. Totals are recomputed with PintaBotao False, so loading does not mark the form as
    ''' changed.
    ''' </summary>
    Private Sub FillLista(ByVal Lista As List(Of DALDTOsPESSOAL.DTORegistoBiograficoHorasFF))
        Cursor = Cursors.WaitCursor
        DGListaProfessores.Clear()
        For Each item As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF In Lista
            ' The Boolean _Docente is shown as "S" or "N".
            Dim _Docente As String = "N"
            If item._Docente Then
                _Docente = "S"
            End If
            DGListaProfessores.Rows.Add(item._NumeroProcesso, item._Nome, _Docente, item._Indice, item._HorarioCompleto, item._FF111Horas, item._FF111VencBase, item._FF123Horas, item._FF123VencBase, item._FF242Horas, item._FF242VencBase)
            DGListaProfessores.LastRow.Tag = item
        Next
        ' Sorting by name happens after all rows are added. Each row carries its own Tag, so its
        ' DTO stays attached after the sort.
        Me.DGListaProfessores.Sort(Me.DGListaProfessores.Columns(Me.dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
        PreencheTotais(False)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lpks is passed straight to the service to choose the records. The dirty warnings are
    ''' switched off while the grid is filled and switched back on afterwards, so the load itself
    ''' does not count as an edit.
    ''' </summary>
    Public Sub PopulateForm(ByVal Lpks As List(Of Integer))
        Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' These labels hold the three FF codes for the session's civil year. They are later passed
        ' to the bulk dialogs and used as column-name suffixes in the export.
        lbFF111.Text = GLOBAL_.FFService.GetFF_111(UserHelper.AnoCivilAtivoNaSessao, "")
        lbFF123.Text = GLOBAL_.FFService.GetFF_123(UserHelper.AnoCivilAtivoNaSessao, UserHelper.VencimentosMesActivo, "")
        lbFF243.Text = GLOBAL_.FFService.GetFF_243(UserHelper.AnoCivilAtivoNaSessao, "")

        ' The school year is the first four characters of AnoLectivoTexto, converted with CInt,
        ' which throws if those characters are not numeric.
        ListaTodos = sTempoS.GetRegistoBiograficoCargasHorariasFF(UserHelper.IDDaEscola, Lpks, CInt(Mid(UserHelper.AnoLectivoTexto, 1, 4)), UserHelper.AnoCivilAtivoNaSessao)
        FillLista(ListaTodos)

        dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The two checkboxes act as exclusive filters. Checking this one shows only records with
    ''' _Docente True and unchecks the other box. That fires the other handler with its box
    ''' unchecked, and its ElseIf sees this box still checked, so it does not redraw the full list
    ''' over the filtered one.
    ''' </summary>
    Private Sub chkPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPD.CheckedChanged
        If chkPD.Checked Then
            Cursor = Cursors.WaitCursor
            Dim ListaDocentes As New List(Of DALDTOsPESSOAL.DTORegistoBiograficoHorasFF)
            For Each CargaFF In (From X In ListaTodos Where X._Docente = True)
                ListaDocentes.Add(CargaFF)
            Next
            FillLista(ListaDocentes)
            chkPND.Checked = False
            Cursor = Cursors.Default
        ElseIf chkPND.Checked = False Then
            FillLista(ListaTodos)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of chkPD_CheckedChanged, showing only records with _Docente False.
    ''' </summary>
    Private Sub chkPND_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPND.CheckedChanged
        If chkPND.Checked Then
            Cursor = Cursors.WaitCursor
            Dim ListaNaoDocentes As New List(Of DALDTOsPESSOAL.DTORegistoBiograficoHorasFF)
            For Each CargaFF In (From X In ListaTodos Where X._Docente = False)
                ListaNaoDocentes.Add(CargaFF)
            Next
            FillLista(ListaNaoDocentes)
            chkPD.Checked = False
            Cursor = Cursors.Default
        ElseIf chkPD.Checked = False Then
            FillLista(ListaTodos)
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is matched against the process number cell by equality. Any other text is
    ''' matched case-insensitively as a substring of the name. Only rows currently in the grid are
    ''' searched, in their sorted order, and the first match is selected.
    ''' </summary>
    Private Sub txtProcurar_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtProcurar.EnterKeyDown
        Dim encontrou As Boolean
        If Trim(txtProcurar.Text) <> "" Then
            encontrou = False
            If IsNumeric(txtProcurar.Text) Then
                For Each Row As DataGridViewRow In DGListaProfessores.Rows
                    If Row.Cells(dgtNumeroProcesso.Name).Value = txtProcurar.Text Then
                        encontrou = True
                        DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                        Dim row0 As DataGridViewRow = DGListaProfessores.Rows(0)
                        Exit For
                    End If
                Next
                If encontrou = False Then
                    MostraMessageBox("Procurar", "Processo inválido.")
                End If
            Else
                For Each Row As DataGridViewRow In DGListaProfessores.Rows
                    If UCase(Row.Cells(dgtNome.Name).Value).Contains(UCase(txtProcurar.Text)) Then
                        encontrou = True
                        DGListaProfessores.MoveRowAndSelect(Row.Index, 0)
                        Dim row0 As DataGridViewRow = DGListaProfessores.Rows(0)
                        Exit For
                    End If
                Next
                If encontrou = False Then
                    MostraMessageBox("Procurar", "Nome inválido.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums the grid cells rather than the DTOs, so the totals include unsaved edits and bulk
    ''' changes. Cells that are not numeric are skipped. Pay totals are rounded to two decimals
    ''' before formatting. Passing True also marks the form as changed and turns the save button
    ''' red.
    ''' </summary>
    Private Sub PreencheTotais(ByVal PintaBotao As Boolean)
        'PREPARA OS TOTAIS
        Dim _TotalHorasFF111 As Integer = 0
        Dim _TotalVencFF111 As Double = 0
        Dim _TotalHorasFF123 As Integer = 0
        Dim _TotalVencFF123 As Double = 0
        Dim _TotalHorasFF242 As Integer = 0
        Dim _TotalVencFF242 As Double = 0
        Cursor = Cursors.WaitCursor
        For Each DGRow As DataGridViewRow In DGListaProfessores.Rows
            If IsNumeric(DGRow.Cells(dgtHorasFF111.Name).Value) Then
                _TotalHorasFF111 += CInt(DGRow.Cells(dgtHorasFF111.Name).Value)
            End If
            If IsNumeric(DGRow.Cells(dgtVencFF111.Name).Value) Then
                _TotalVencFF111 += CDbl(DGRow.Cells(dgtVencFF111.Name).Value)
            End If

            If IsNumeric(DGRow.Cells(dgtHorasFF123.Name).Value) Then
                _TotalHorasFF123 += CInt(DGRow.Cells(dgtHorasFF123.Name).Value)
            End If
            If IsNumeric(DGRow.Cells(dgtVencFF123.Name).Value) Then
                _TotalVencFF123 += CDbl(DGRow.Cells(dgtVencFF123.Name).Value)
            End If

            If IsNumeric(DGRow.Cells(dgtHorasFF242.Name).Value) Then
                _TotalHorasFF242 += CInt(DGRow.Cells(dgtHorasFF242.Name).Value)
            End If
            If IsNumeric(DGRow.Cells(dgtVencFF242.Name).Value) Then
                _TotalVencFF242 += CDbl(DGRow.Cells(dgtVencFF242.Name).Value)
            End If
        Next

        'PREENCHE OS TOTAIS
        lblTotalHorasFF111.Text = _TotalHorasFF111
        lblTotalVencFF111.Text = FormatarTexto2CasaDecimais(Math.Round(_TotalVencFF111, 2))
        lblTotalHorasFF123.Text = _TotalHorasFF123
        lblTotalVencFF123.Text = FormatarTexto2CasaDecimais(Math.Round(_TotalVencFF123, 2))
        lblTotalHorasFF242.Text = _TotalHorasFF242
        lblTotalVencFF242.Text = FormatarTexto2CasaDecimais(Math.Round(_TotalVencFF242, 2))

        If PintaBotao Then
            _FezAlteracoes = True
            BtGravar.BackColor = Color.Red
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub DGListaProfessores_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DGListaProfessores.CellBeginEdit

    End Sub

    ''' <summary>
    ''' Reacts only to the three hours columns. Indice, VencimentoBase and HorarioCompleto come from
    ''' the row's Tag DTO, and the matching pay cell is recomputed. Blank or non-numeric input
    ''' counts as zero hours, which gives zero pay. For example, VencimentoBase 1500,
    ''' HorarioCompleto 22 and 11 hours give 750.00. The DTO itself changes only on save.
    ''' </summary>
    Private Sub DGListaProfessores_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGListaProfessores.CellEndEdit
        Dim Registo As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF = DGListaProfessores.Rows.Item(e.RowIndex).Tag
        Dim _Indice As Integer = Registo._Indice
        Dim _VencBase As Double = Registo._VencimentoBase
        Dim _HorarioC As Integer = Registo._HorarioCompleto
        Dim _HorasFF As Integer = 0
        Dim _PreencheTotais As Boolean = False

        Select Case e.ColumnIndex
            Case dgtHorasFF111.Index
                ' Trim guards the blank case before IsNumeric, so an empty cell keeps _HorasFF at
                ' 0.
                If Trim(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" AndAlso IsNumeric(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    _HorasFF = DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtVencFF111.Name).Value = FormatarTexto2CasaDecimais(CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase))
                _PreencheTotais = True
            Case dgtHorasFF123.Index
                If Trim(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" AndAlso IsNumeric(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    _HorasFF = DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtVencFF123.Name).Value = FormatarTexto2CasaDecimais(CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase))
                _PreencheTotais = True
            Case dgtHorasFF242.Index
                If Trim(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" AndAlso IsNumeric(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    _HorasFF = DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtVencFF242.Name).Value = FormatarTexto2CasaDecimais(CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase))
                _PreencheTotais = True
        End Select
        ' Totals are refreshed, and the form marked changed, only when an hours column was edited.
        If _PreencheTotais Then
            PreencheTotais(True)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when HorarioCompleto is zero, which avoids the division. When the hours equal
    ''' HorarioCompleto it returns VencBase unchanged. Otherwise it returns VencBase × HorasFF /
    ''' HorarioCompleto rounded to two decimals by Arredonda. For example, 1000 × 7 / 22 = 318.18.
    ''' Hours above full time give more than VencBase, so 1000 × 24 / 22 = 1090.91.
    ''' </summary>
    Private Function CalculaValorVenc(ByVal Indice As Integer, ByVal HorasFF As Integer, ByVal HorarioCompleto As Integer, ByVal VencBase As Double) As Double
        Dim VencFF As Double = 0
        If HorarioCompleto = 0 Then
            CalculaValorVenc = 0
        Else
            If HorasFF = HorarioCompleto Then
                VencFF = VencBase
            ElseIf HorarioCompleto <> 0 Then
                VencFF = GLOBAL_.UtilService.Arredonda(((VencBase * HorasFF / HorarioCompleto)), 2)
            End If
            CalculaValorVenc = VencFF
        End If
    End Function

    ''' <summary>
    ''' While unsaved changes exist, the close is cancelled and a Yes/No box is shown. Only a Yes
    ''' reaches FechaJanela.
    ''' </summary>
    Private Sub JConfigHorasFFRegistoBio_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If _FezAlteracoes Then
            e.Cancel = True
            Dim mBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Horários", .ConteudoMensagem = "Atenção!" + vbCrLf + "Existem alterações por gravar." + vbCrLf + vbCrLf + " - Pretende continuar?"}
            AddHandler mBox.BotaoSimClicked, AddressOf FechaJanela
            mBox.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The flag is cleared first, so the FormClosing raised by Close does not cancel and prompt
    ''' again.
    ''' </summary>
    Private Sub FechaJanela()
        _FezAlteracoes = False
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registers the save button as the warning control and the grid as the control whose edits
    ''' mark the form dirty.
    ''' </summary>
    Private Sub JConfigHorasFFRegistoBio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {DGListaProfessores})
    End Sub

    ''' <summary>
    ''' Builds the spreadsheet from the DTOs in the row Tags, not from the grid cells. Unsaved edits
    ''' and bulk changes therefore do not appear, but the current filter and sort order do. The
    ''' hours and pay column names take the FF code labels as suffixes.
    ''' </summary>
    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click
        Cursor = Cursors.WaitCursor
        Dim MyTable As New System.Data.DataTable()

        MyTable.Columns.Add("Processo", GetType(String))
        MyTable.Columns.Add("Nome", GetType(String))
        MyTable.Columns.Add("Docente", GetType(String))
        MyTable.Columns.Add("Indice", GetType(Integer))
        MyTable.Columns.Add("Horas_" & lbFF111.Text & "", GetType(Double))
        MyTable.Columns.Add("Vencimento_" & lbFF111.Text & "", GetType(Double))
        MyTable.Columns.Add("Horas_" & lbFF123.Text & "", GetType(Double))
        MyTable.Columns.Add("Vencimento_" & lbFF123.Text & "", GetType(Double))
        MyTable.Columns.Add("Horas_" & lbFF243.Text & "", GetType(Double))
        MyTable.Columns.Add("Vencimento_" & lbFF243.Text & "", GetType(Double))
        MyTable.AcceptChanges()

        For contaitens As Integer = 0 To DGListaProfessores.Rows.Count - 1
            Dim _Dados As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF = DGListaProfessores.Rows(contaitens).Tag
            ' _Docente goes into the String column as its Boolean value, not as the "S"/"N" shown
            ' in the grid.
            MyTable.Rows.Add(_Dados._NumeroProcesso,
                             _Dados._Nome,
                             _Dados._Docente,
                             _Dados._Indice,
                             _Dados._FF111Horas,
                             _Dados._FF111VencBase,
                             _Dados._FF123Horas,
                             _Dados._FF123VencBase,
                             _Dados._FF242Horas,
                             _Dados._FF242VencBase)
        Next
        MyTable.AcceptChanges()

        ' The table is converted to Excel bytes and sent to the client as Listagem.xls.
        SendFile(MyTable.ExportToNewByteArrayExcel(), "Listagem.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the move-hours dialog with the three FF codes. Its MudarHoras event passes the chosen
    ''' source and target codes to AbreProgress.
    ''' </summary>
    Private Sub btMudarHoras_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btMudarHoras.Click
        Dim MudaHoras As New JMudaHorasFF()
        MudaHoras.PopulateForm(lbFF111.Text, lbFF123.Text, lbFF243.Text)
        AddHandler MudaHoras.MudarHoras, AddressOf AbreProgress
        MudaHoras.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the previous error and creates a progress window keyed by the task name plus the
    ''' user's IP. It stores the parameters in fields for the task and registers MostraResultados as
    ''' the completion callback before starting AlteraHoras.
    ''' </summary>
    Private Sub AbreProgress(ByVal FFde As Integer, ByVal FFpara As Integer)
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("ALTERA_HORAS_FF" & UserHelper.LogUtilizadorIP, True)
        _FFDe = FFde
        _FFPara = FFpara
        _AnoAtivo = UserHelper.AnoCivilAtivoNaSessao
        PBar.SetTitle("Mudar horas FF")
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf AlteraHoras)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as AbreProgress, but it starts PassaHoras, which adds the hours instead of
    ''' replacing them.
    ''' </summary>
    Private Sub AbreProgressPassaHoras(ByVal FFde As Integer, ByVal FFpara As Integer)
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("ALTERA_HORAS_FF_Passa" & UserHelper.LogUtilizadorIP, True)
        _FFDe = FFde
        _FFPara = FFpara
        _AnoAtivo = UserHelper.AnoCivilAtivoNaSessao
        PBar.SetTitle("Passar horas FF")
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf PassaHoras)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' For each grid row, reads the hours in the source code's column. If they are non-zero, it
    ''' writes them into the target column with recomputed pay, overwriting the target's previous
    ''' hours, and sets the source's hours and pay to 0. The grid is hidden for the run, and
    ''' MostraResultados makes it visible again. All changes stay in the grid until the save
    ''' compares them with the DTOs.
    ''' </summary>
    Private Sub AlteraHoras()
        DGListaProfessores.Visible = False
        Dim _TotalAlterar = DGListaProfessores.Rows.Count
        If PBar IsNot Nothing Then
            ' The range is the row count plus 3, with at least 1 row, and the counter starts at 1.
            ' With 10 rows the range is 1..13 and the first report is 2.
            PBar.SetMinMaxProgressBar(1, (If(_TotalAlterar = 0, 1, _TotalAlterar) + 3))
        End If
        Dim _Processados As Integer = 1
        Try
            For Each DGRow As DataGridViewRow In DGListaProfessores.Rows
                Dim Registo As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF = DGRow.Tag
                _Processados += 1
                If PBar IsNot Nothing Then
                    PBar.ReportProgress(_Processados, "", "A mudar horas " & Registo._NumeroProcesso & " - " & Registo._Nome & " (" & _Processados & " de " & _TotalAlterar & ")")
                End If
                Dim _Indice As Integer = Registo._Indice
                Dim _VencBase As Double = Registo._VencimentoBase
                Dim _HorarioC As Integer = Registo._HorarioCompleto
                Dim _HorasFF As Double = 0
                Dim _VencFF As Double
                ' Select Case True runs the first branch whose code equals _FFDe. The codes are
                ' fetched again for every row, and the 123 code is requested with month 12 here.
                Select Case True
                    Case _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF111.Name).Value
                    Case _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF123.Name).Value
                    Case _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF242.Name).Value
                End Select

                ' Rows with zero hours in the source column are left untouched.
                If _HorasFF <> 0 Then
                    _VencFF = CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase)
                    Select Case True
                        Case _FFPara = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "")
                            DGRow.Cells(dgtHorasFF111.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF111.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                            ' Each column is zeroed only when it is the source code, so a source
                            ' equal to the target is never zeroed.
                            If _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "") Then
                                DGRow.Cells(dgtHorasFF123.Name).Value = 0
                                DGRow.Cells(dgtVencFF123.Name).Value = 0
                            End If
                            If _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF242.Name).Value = 0
                                DGRow.Cells(dgtVencFF242.Name).Value = 0
                            End If
                        Case _FFPara = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "")
                            If _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF111.Name).Value = 0
                                DGRow.Cells(dgtVencFF111.Name).Value = 0
                            End If
                            DGRow.Cells(dgtHorasFF123.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF123.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                            If _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF242.Name).Value = 0
                                DGRow.Cells(dgtVencFF242.Name).Value = 0
                            End If
                        Case _FFPara = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "")
                            If _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF111.Name).Value = 0
                                DGRow.Cells(dgtVencFF111.Name).Value = 0
                            End If
                            If _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "") Then
                                DGRow.Cells(dgtHorasFF123.Name).Value = 0
                                DGRow.Cells(dgtVencFF123.Name).Value = 0
                            End If
                            DGRow.Cells(dgtHorasFF242.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF242.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                    End Select
                End If
            Next
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

        ' Called after the loop even when an exception was caught, so the completion callback
        ' still runs and shows the error.
        SetAsyncTaskAsFinished()
    End Sub

    ''' <summary>
    ''' Same structure as AlteraHoras, except that the source hours are added to the target's
    ''' existing hours and pay is recomputed on the sum. For example, 6 hours in 123 moved into 111,
    ''' which holds 10, leave 111 at 16 and 123 at 0.
    ''' </summary>
    Private Sub PassaHoras()
        DGListaProfessores.Visible = False
        Dim _TotalAlterar = DGListaProfessores.Rows.Count
        If PBar IsNot Nothing Then
            PBar.SetMinMaxProgressBar(1, (If(_TotalAlterar = 0, 1, _TotalAlterar) + 3))
        End If
        Dim _Processados As Integer = 1
        Try
            For Each DGRow As DataGridViewRow In DGListaProfessores.Rows
                Dim Registo As DALDTOsPESSOAL.DTORegistoBiograficoHorasFF = DGRow.Tag
                _Processados += 1
                If PBar IsNot Nothing Then
                    PBar.ReportProgress(_Processados, "", "A passar horas " & Registo._NumeroProcesso & " - " & Registo._Nome & " (" & _Processados & " de " & _TotalAlterar & ")")
                End If
                Dim _Indice As Integer = Registo._Indice
                Dim _VencBase As Double = Registo._VencimentoBase
                Dim _HorarioC As Integer = Registo._HorarioCompleto
                Dim _HorasFF As Double = 0
                Dim _VencFF As Double
                Select Case True
                    Case _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF111.Name).Value
                    Case _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF123.Name).Value
                    Case _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "")
                        _HorasFF = DGRow.Cells(dgtHorasFF242.Name).Value
                End Select

                If _HorasFF <> 0 Then
                    Select Case True
                        Case _FFPara = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "")
                            ' The target's current cell is read here, so the sum includes unsaved
                            ' hours in that column.
                            _HorasFF += CDbl(DGRow.Cells(dgtHorasFF111.Name).Value)
                            _VencFF = CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase)
                            DGRow.Cells(dgtHorasFF111.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF111.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                            If _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "") Then
                                DGRow.Cells(dgtHorasFF123.Name).Value = 0
                                DGRow.Cells(dgtVencFF123.Name).Value = 0
                            End If
                            If _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF242.Name).Value = 0
                                DGRow.Cells(dgtVencFF242.Name).Value = 0
                            End If
                        Case _FFPara = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "")
                            If _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF111.Name).Value = 0
                                DGRow.Cells(dgtVencFF111.Name).Value = 0
                            End If
                            _HorasFF += CDbl(DGRow.Cells(dgtHorasFF123.Name).Value)
                            _VencFF = CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase)
                            DGRow.Cells(dgtHorasFF123.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF123.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                            If _FFDe = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF242.Name).Value = 0
                                DGRow.Cells(dgtVencFF242.Name).Value = 0
                            End If
                        Case _FFPara = GLOBAL_.FFService.GetFF_243(_AnoAtivo, "")
                            If _FFDe = GLOBAL_.FFService.GetFF_111(_AnoAtivo, "") Then
                                DGRow.Cells(dgtHorasFF111.Name).Value = 0
                                DGRow.Cells(dgtVencFF111.Name).Value = 0
                            End If
                            If _FFDe = GLOBAL_.FFService.GetFF_123(_AnoAtivo, 12, "") Then
                                DGRow.Cells(dgtHorasFF123.Name).Value = 0
                                DGRow.Cells(dgtVencFF123.Name).Value = 0
                            End If
                            _HorasFF += CDbl(DGRow.Cells(dgtHorasFF242.Name).Value)
                            _VencFF = CalculaValorVenc(_Indice, _HorasFF, _HorarioC, _VencBase)
                            DGRow.Cells(dgtHorasFF242.Name).Value = _HorasFF
                            DGRow.Cells(dgtVencFF242.Name).Value = FormatarTexto2CasaDecimais(_VencFF)
                    End Select
                End If
            Next
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

        SetAsyncTaskAsFinished()
    End Sub

    ''' <summary>
    ''' Completion callback for both bulk tasks. It shows the grid again. On error, it opens the
    ''' error popup and leaves the totals as they were. Otherwise it recomputes the totals from the
    ''' grid, marks the form changed, and puts the dirty-warning helper into edit mode so the user
    ''' is reminded to save.
    ''' </summary>
    Private Sub MostraResultados()
        DGListaProfessores.Visible = True
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            PreencheTotais(True)
            dirtyWarning.IsInEditMode = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the merge-hours dialog with the three FF codes. Its MudarHoras event is routed to
    ''' AbreProgressPassaHoras rather than AbreProgress.
    ''' </summary>
    Private Sub btJuntaHoras_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btJuntaHoras.Click
        Dim PassaHoras As New JPassaHorasFF()
        PassaHoras.PopulateForm(lbFF111.Text, lbFF123.Text, lbFF243.Text)
        AddHandler PassaHoras.MudarHoras, AddressOf AbreProgressPassaHoras
        PassaHoras.ShowDialog()
    End Sub
End Class

' Loads the salary records of one year, month and funding source, lets the user filter them by
' activity and employer-contribution type, tick the rows to move, and then saves and recalculates
' them behind a progress bar. PopulateForm must run first. It stores the period and the user
' settings, fetches the records into _Lvenc and fills both combos and the grid, while Inicio keeps
' the change handlers from reacting. Ticking cells, the select-all box or an amount typed into
' txtMontanteImputar all refresh the totals through CalculaTotais. Saving checks that the sheets
' can be recalculated, collects the ticked record keys and asks for confirmation before the
' progress task runs.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Pessoal.Utils
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal

Public Class JRelFuncMudarFF
    Inherits FormBase

#Region "Campos Publicos"
    ''' <summary>
    ''' Raised only after the recalculation ends with no recorded error, and only after the form has
    ''' already been closed and disposed.
    ''' </summary>
    Public Event MudouFF()
#End Region

#Region "Campos Privados"
    ''' <summary>
    ''' One service instance both fetches the records in PopulateForm and saves them in
    ''' RecalculaVenc.
    ''' </summary>
    Dim sFNew As New UtilVencimentoFolhasNew
    Dim _anoVenc As Int32 = 0
    Dim _mesVenc As Int32 = 0
    Dim _ffVenc As Int32 = 0
    ''' <summary>
    ''' Distinct activity codes of the loaded records, sorted in PreencheComboAtiv before they are
    ''' listed.
    ''' </summary>
    Dim _LAtiv As List(Of Int32) = New List(Of Int32)
    Dim _Lvenc As List(Of InovarServices.DALDTOsPESSOAL.DTOVencimentosMudaFF) = New List(Of InovarServices.DALDTOsPESSOAL.DTOVencimentosMudaFF)
    ''' <summary>
    ''' Keys of the ticked records, rebuilt on every save click and read later by RecalculaVenc on
    ''' the progress task.
    ''' </summary>
    Dim _LVencGravar As List(Of Int32) = New List(Of Integer)
    Dim _UtilizadorLOG As String = ""
    Dim _EscolaContinente As Boolean = True
    Dim _TratarDiasHorarioIncompleto As Boolean = True
    Dim _NIFEscola As String = ""
    ''' <summary>
    ''' Holds exception text caught when starting the task; TerminouGravacao treats any non-blank
    ''' value as a failure and keeps the form open.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Dim PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' True while PopulateForm fills the controls, so the combo and select-all handlers neither
    ''' rebuild the grid nor overwrite ticks.
    ''' </summary>
    Dim Inicio As Boolean = True
#End Region

#Region "Métodos Privados"
    ''' <summary>
    ''' Lists a "--" entry with ID 0, meaning no activity filter, then each code as both id and
    ''' text. Tag remembers the last value acted on; -1000 differs from the initial 0, so choosing
    ''' "--" after loading still reloads the grid.
    ''' </summary>
    Private Sub PreencheComboAtiv()
        Dim Dt As New DataTable

        _LAtiv.Sort()

        Dt.Columns.Add("ID", GetType(Int32))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.AcceptChanges()

        Dt.Rows.Add(0, "--")

        For i As Int32 = 0 To _LAtiv.Count - 1
            Dt.Rows.Add(_LAtiv.Item(i), _LAtiv.Item(i))
        Next

        Dt.AcceptChanges()

        Gui.FillCombo(Me.cmbAtividade, Dt, "Valor", "ID")

        cmbAtividade.Tag = -1000
        cmbAtividade.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Uses string ids, where "0" means no type filter; Tag "-1000" plays the same role as in the
    ''' activity combo.
    ''' </summary>
    Private Sub PreencheComboTipoEntPatronal()
        Dim Dt As New DataTable

        Dt.Columns.Add("ID", GetType(String))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.AcceptChanges()

        Dt.Rows.Add("0", "--")
        Dt.Rows.Add("CGA", "CGA")
        Dt.Rows.Add("SS", "SS")

        Dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoEntPatronal, Dt, "Valor", "ID")

        cmbTipoEntPatronal.Tag = "-1000"
        cmbTipoEntPatronal.SelectedValue = "0"
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from _Lvenc, sorted by name. A zero filter value matches every record, so
    ''' activity 2 with "SS" keeps only records that have both. Each row's Tag holds its record, and
    ''' later handlers read amounts from it rather than from cells.
    ''' </summary>
    Private Sub PreencheTabela()
        Dim Ativ As Int32 = 0
        Dim Tp As String = "0"

        Me.Cursor = Cursors.WaitCursor

        Call Clear(DGFuncionarios)

        If Me.cmbAtividade.SelectedItem IsNot Nothing Then Ativ = Me.cmbAtividade.SelectedValue
        If Me.cmbTipoEntPatronal.SelectedItem IsNot Nothing Then Tp = Me.cmbTipoEntPatronal.SelectedValue

        For Each item In (From x In _Lvenc Order By x._Nome)
            If Ativ = 0 OrElse Ativ = item._Atividade Then
                If Tp = "0" OrElse Tp = item._TipoEntidadePatronal Then
                    DGFuncionarios.Rows.Add(item._Processo,
                                            item._Nome,
                                            item._FF,
                                            item._Atividade,
                                            item._TipoEntidadePatronal,
                                            item._ValorIliquido,
                                            item._ValorEntidadePatronal,
                                             UtilService.Arredonda(item._ValorIliquido + item._ValorEntidadePatronal, 2),
                                            False)
                    DGFuncionarios.LastRow.Tag = item
                End If
            End If
        Next

        ' Every new row starts unticked, so the totals reset to zero.
        Me.txtTotalIliquido.Text = FormatarTexto2CasaDecimais(0)
        Me.txtTotalEntPatronal.Text = FormatarTexto2CasaDecimais(0)
        Me.txtTotalFinal.Text = FormatarTexto2CasaDecimais(0)

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Métodos Publicos"
    ''' <summary>
    ''' Call once before showing the form; the combos and table depend on _Lvenc being loaded first.
    ''' </summary>
    Public Sub PopulateForm(ByVal AnoVenc As Int32, ByVal MesVenc As Int32, ByVal FFVenc As Int32)
        Me.Cursor = Cursors.WaitCursor

        Me.lblMontante.Visible = UserHelper.TipoUtilizadorProgramaInovar
        Me.txtMontanteImputar.Visible = UserHelper.TipoUtilizadorProgramaInovar

        Inicio = True

        _anoVenc = AnoVenc
        _mesVenc = MesVenc
        _ffVenc = FFVenc

        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _NIFEscola = UserHelper.EscolaNIFEscola

        Me.Text = "SELECIONAR VENCIMENTOS A IMPUTAR À FONTE DE FINANCIAMENTO " & _ffVenc

        _Lvenc = Me.sFNew.GetVencimentosParaMudarFF(_anoVenc, _mesVenc, _ffVenc)

        _LAtiv = (From x In _Lvenc Select x._Atividade).Distinct.ToList

        PreencheComboAtiv()

        PreencheComboTipoEntPatronal()

        PreencheTabela()

        Inicio = False

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Métodos dos Objetos"
    ''' <summary>
    ''' Comparing with Tag skips a reload when the same value is selected again.
    ''' </summary>
    Private Sub cmbAtividade_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAtividade.SelectedValueChanged
        If Not Inicio AndAlso cmbAtividade.SelectedItem IsNot Nothing Then
            If CInt(cmbAtividade.Tag) <> CInt(cmbAtividade.SelectedValue) Then
                cmbAtividade.Tag = cmbAtividade.SelectedValue
                Call PreencheTabela()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums the record values of ticked rows and rounds only the final sums. Ticked rows of
    ''' 100.10/23.78 and 50.00/11.89 give 150.10, 35.67 and 185.77.
    ''' </summary>
    Private Sub CalculaTotais()
        Dim IL As Double = 0
        Dim EP As Double = 0

        For Each row As DataGridViewRow In DGFuncionarios.Rows
            If CType(row.Cells(dgtChkImputar.Name).Value, Boolean) Then
                With DirectCast(row.Tag, InovarServices.DALDTOsPESSOAL.DTOVencimentosMudaFF)
                    IL += ._ValorIliquido
                    EP += ._ValorEntidadePatronal
                End With
            End If
        Next

        Me.txtTotalIliquido.Text = FormatarTexto2CasaDecimais(Math.Round(IL, 2))
        Me.txtTotalEntPatronal.Text = FormatarTexto2CasaDecimais(Math.Round(EP, 2))
        Me.txtTotalFinal.Text = FormatarTexto2CasaDecimais(Math.Round(IL + EP, 2))

    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim Msg As String
        Dim Msg2 As String

        Me.Cursor = Cursors.WaitCursor

        _LVencGravar.Clear()

        ' The recalculation check runs before any row is read; each returned reason becomes its
        ' own line in the message.
        Dim LstErros As List(Of String) = (New UtilVencimentosFolhas).CheckPodeRecalcularFolhasVencimentos(UserHelper.IDDaEscola, _anoVenc, _mesVenc, _ffVenc)
        If LstErros.Count <> 0 Then
            Msg2 = "Não é possivel recalcular porque :" & vbNewLine
            For i As Integer = 0 To LstErros.Count - 1
                Msg2 += vbNewLine & " - " & LstErros(i)
            Next
            Me.Cursor = Cursors.Default
            MostraMessageBox("Validação de Dados", Msg2)
            Exit Sub
        End If

        ' Only rows in the current filtered grid can be ticked, because filtering rebuilds the
        ' grid unticked.
        For Each objRow As DataGridViewRow In DGFuncionarios.Rows
            If CType(objRow.Cells(dgtChkImputar.Name).Value, Boolean) Then
                With DirectCast(objRow.Tag, InovarServices.DALDTOsPESSOAL.DTOVencimentosMudaFF)
                    _LVencGravar.Add(._FKVencimento)
                End With
            End If
        Next

        Me.Cursor = Cursors.Default

        If _LVencGravar.Count = 0 Then
            MostraMessageBox("Validação de Dados", "Não indicou nenhum vencimento para mudar a fonte de financiamento")
            Exit Sub
        End If

        Msg = "Mudar a fonte de financiamento para os vencimentos assinalados?" & vbNewLine & vbNewLine &
            " - Ao continuar as folhas de vencimentos irão ser recalculadas."

        Dim objMensagem As New MyYesOrNoMessageBox With {.TituloMensagem = "Mudar FF", .ConteudoMensagem = Msg}
        ' UpdateVencimentos runs only when the user answers yes.
        AddHandler objMensagem.BotaoSimClicked, AddressOf UpdateVencimentos
        objMensagem.ShowDialog()
    End Sub

    ''' <summary>
    ''' Registers TerminouGravacao as the completion callback before starting RecalculaVenc. An
    ''' exception raised while starting the task is stored for that callback instead of being
    ''' thrown.
    ''' </summary>
    Private Sub UpdateVencimentos()
        _ErroBarraProgresso = ""

        Me.PBar = New TaskBarEx.FrmProgressBar("MUDA_FF_" & _UtilizadorLOG, True)
        Me.PBar.SetTitle("Mudar FF")

        Me.PBar.Terminou(AddressOf TerminouGravacao)

        Try
            Me.PBar.RunTask(AddressOf RecalculaVenc)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub RecalculaVenc()
        Dim pRep As New InovarMais.Core.Shared.ProgressReporter
        ' Forwards the service's progress reports and range to the progress bar.
        pRep.OnReportProgress = Sub(x, y, z) Me.PBar.ReportProgress(x, y, z)
        pRep.OnSetMinMax = Sub(min, max) Me.PBar.SetMinMaxProgressBar(min, max)

        ' Uses the period, the ticked keys and the school settings captured in PopulateForm, not
        ' fresh values.
        Call sFNew.SaveVencimentos_MudarFF(_anoVenc, _mesVenc, _LVencGravar, _ffVenc, _EscolaContinente, _TratarDiasHorarioIncompleto, _UtilizadorLOG, pRep, _NIFEscola)

    End Sub

    ''' <summary>
    ''' With an error, shows it and leaves the form open so the user can retry; otherwise closes and
    ''' disposes the form, then raises MudouFF.
    ''' </summary>
    Private Sub TerminouGravacao()

        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso)
        Else
            Me.Close()
            Me.Dispose()
            RaiseEvent MudouFF()
        End If


    End Sub

    Private Sub DGFuncionarios_CellValidated(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFuncionarios.CellValidated
        ' Ignores header cells and a read-only grid, then recalculates totals only when the
        ' checkbox column changed.
        If e.RowIndex <> -1 AndAlso Not DGFuncionarios.ReadOnly Then
            If e.ColumnIndex = dgtChkImputar.Index Then
                CalculaTotais()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the box state to every row currently shown; rows hidden by the filters are not in
    ''' the grid.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            For Each Row As DataGridViewRow In DGFuncionarios.Rows
                Row.Cells(dgtChkImputar.Name).Value = chkTodos.Checked
            Next

            CalculaTotais()
        End If
    End Sub

    Private Sub cmbTipoEntPatronal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoEntPatronal.SelectedValueChanged
        If Not Inicio AndAlso cmbTipoEntPatronal.SelectedItem IsNot Nothing Then
            If CStr(cmbTipoEntPatronal.Tag) <> CStr(cmbTipoEntPatronal.SelectedValue) Then
                cmbTipoEntPatronal.Tag = CStr(cmbTipoEntPatronal.SelectedValue)
                Call PreencheTabela()
            End If
        End If
    End Sub

    Private Sub txtMontanteImputar_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtMontanteImputar.EnterKeyDown
        ' Ignores an empty grid and an empty, zero or non-numeric amount before asking for
        ' confirmation.
        If DGFuncionarios.Rows.Count = 0 OrElse txtMontanteImputar.Text = "" OrElse txtMontanteImputar.Text = "0" OrElse Not IsNumeric(txtMontanteImputar.Text) Then Exit Sub

        Call MyMsg.YN("Selecionar registos com base neste montante?", AddressOf AplicaValorImputar)
    End Sub

    ''' <summary>
    ''' Greedy selection in grid order: after clearing all ticks, each row whose combined value
    ''' still fits under the amount is ticked, and one that doesn't fit is skipped without stopping
    ''' the scan. With 1000 and rows 600, 500, 300, it ticks 600 and 300 for 900.
    ''' </summary>
    Private Sub AplicaValorImputar()
        Dim Montante As Decimal
        Dim SomaMontante As Decimal

        Me.Cursor = Cursors.Default

        ' The text is converted implicitly; the caller has already checked that it is numeric.
        Montante = txtMontanteImputar.Text

        For Each item As Gizmox.WebGUI.Forms.DataGridViewRow In DGFuncionarios.Rows
            item.Cells(dgtChkImputar.Name).Value = False
        Next

        SomaMontante = 0
        For Each item As Gizmox.WebGUI.Forms.DataGridViewRow In DGFuncionarios.Rows
            With DirectCast(item.Tag, InovarServices.DALDTOsPESSOAL.DTOVencimentosMudaFF)
                Dim ValorFF As New Decimal(._ValorIliquido + ._ValorEntidadePatronal)

                If SomaMontante + ValorFF <= Montante Then
                    SomaMontante = SomaMontante + ValorFF
                    item.Cells(dgtChkImputar.Name).Value = True
                End If
            End With
        Next

        CalculaTotais()
        Me.Cursor = Cursors.Default
    End Sub

#End Region
End Class
